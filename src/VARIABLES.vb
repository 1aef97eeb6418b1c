''' <summary>
''' Module-level shared state. The three lists start as empty arrays. Untyped option and file fields
''' start as Nothing. Two images come from the project resources. Environment variables are copied
''' into fields once, when the module is first used, so later changes to the process environment do
''' not show up here.
''' </summary>
Module VARIABLES
    ''' <summary>
    ''' Zero-length arrays rather than Nothing, so UBound returns -1 and For Each runs zero times
    ''' before anything is added; adding items takes ReDim Preserve or a new array.
    ''' </summary>
    Public Liste_Options() As Object = New Object() {}
    Public Liste_Fichiers_Ouverts() As Object = New Object() {}
    Public Liste_Fichiers() As Object = New Object() {}
    Public VARIABLES_VELLANIA_CURRENT_PLUGIN_VARIABLES As String
    Public ordinateur_portable_allumé As System.Drawing.Image = My.Resources.ordinateur_portable_allumé
    Public PZ_Splash As System.Drawing.Image = My.Resources.PZ_Splash
    ''' <summary>
    ''' No As clause, so each field is Object, starts as Nothing and is used through late binding.
    ''' </summary>
    Public Option_Temps
    Public Option_Demarrage_Automatique
    Public Option_Changer_Automatiquement
    Public Nom_Fichier
    Public Nbr_Aleatoire
    Public Files_Dat
    Public Fichier_Existe
    Public Config_Dat
    Public ALL_ARGUMENTS_APPLICATIONS() As Object = New Object() {}
    ''' <summary>
    ''' GetEnvironmentVariable returns Nothing for a variable that is not defined, so any of these
    ''' fields can be Nothing.
    ''' </summary>
    Public ALLUSERPROFILE As Object = Environment.GetEnvironmentVariable("ALLUSERPROFILE")
    Public APPDATA As Object = Environment.GetEnvironmentVariable("APPDATA")
    Public CLASSPATH As Object = Environment.GetEnvironmentVariable("CLASSPATH")
    Public CommonProgramFiles As Object = Environment.GetEnvironmentVariable("CommonProgramFiles")
    Public COMPUTERNAME As Object = Environment.GetEnvironmentVariable("COMPUTERNAME")
    Public ComSpec As Object = Environment.GetEnvironmentVariable("ComSpec")
    Public FP_NO_HOST_CHECK As Object = Environment.GetEnvironmentVariable("FP_NO_HOST_CHECK")
    Public HOMEDRIVE As Object = Environment.GetEnvironmentVariable("HOMEDRIVE")
    Public HOMEPATH As Object = Environment.GetEnvironmentVariable("HOMEPATH")
    Public LOCALAPPDATA As Object = Environment.GetEnvironmentVariable("LOCALAPPDATA")
    Public LOGONSERVER As Object = Environment.GetEnvironmentVariable("LOGONSERVER")
    Public NUMBER_OF_PROCESSORS As Object = Environment.GetEnvironmentVariable("NUMBER_OF_PROCESSORS")
    Public OS As Object = Environment.GetEnvironmentVariable("OS")
    Public PATH As Object = Environment.GetEnvironmentVariable("PATH")
    Public PATHEXT As Object = Environment.GetEnvironmentVariable("PATHEXT")
    Public PROCESSOR_ARCHITECTURE As Object = Environment.GetEnvironmentVariable("PROCESSOR_ARCHITECTURE")
    Public PROCESSOR_IDENTIFIER As Object = Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER")
    Public PROCESSOR_LEVEL As Object = Environment.GetEnvironmentVariable("PROCESSOR_LEVEL")
    Public PROCESSOR_REVISION As Object = Environment.GetEnvironmentVariable("PROCESSOR_REVISION")
    Public ProgramData As Object = Environment.GetEnvironmentVariable("ProgramData")
    Public ProgramFiles As Object = Environment.GetEnvironmentVariable("ProgramFiles")
    ''' <summary>
    ''' Brackets escape the keyword so it can serve as a field name.
    ''' </summary>
    Public [PUBLIC] As Object = Environment.GetEnvironmentVariable("PUBLIC")
    Public SESSIONNAME As Object = Environment.GetEnvironmentVariable("SESSIONNAME")
    Public SystemDrive As Object = Environment.GetEnvironmentVariable("SystemDrive")
    Public SystemRoot As Object = Environment.GetEnvironmentVariable("SystemRoot")
    Public TEMP As Object = Environment.GetEnvironmentVariable("TEMP")
    Public TMP As Object = Environment.GetEnvironmentVariable("TMP")
    Public USERDOMAIN As Object = Environment.GetEnvironmentVariable("USERDOMAIN")
    Public USERNAME As Object = Environment.GetEnvironmentVariable("USERNAME")
    Public USERPROFILE As Object = Environment.GetEnvironmentVariable("USERPROFILE")
    Public windir As Object = Environment.GetEnvironmentVariable("windir")
End Module


''' <summary>
''' Each auto-implemented property with New builds one form when the module initializes, so every
''' caller reaches the same instance rather than a new one.
''' </summary>
Module FORMULAIRES

    Public Property AboutBox1 As New AboutBox1_f
    Public Property VistaDialog1 As New VistaDialog1_f
    Public Property WindowsForm1 As New WindowsForm1_f

End Module
