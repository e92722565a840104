' Keeps one shared Configuration and stores it as a binary file in the user's application-data
' folder. LoadConfiguration first writes the current settings when no file exists, so the open
' that follows finds one, then replaces ActiveConfiguration with what it reads.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Public Module ConfigurationDetails
    Public ConfigurationLoaded As Boolean
    Public ActiveConfiguration As New Configuration
    Public Function LoadConfiguration() As Boolean
        ' The flag is set before the file is touched, so it is True even when reading throws.
        ConfigurationLoaded = True
        Dim LoadingLocation As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "/ZenUnit/config.dat"
        If File.Exists(LoadingLocation) = False Then SaveConfiguration()
        Using LoadingFileStream As New FileStream(LoadingLocation, FileMode.Open)
            Dim LoadingFormatter As New BinaryFormatter()
            ActiveConfiguration = DirectCast(LoadingFormatter.Deserialize(LoadingFileStream), Configuration)
        End Using
        Return True
    End Function
    Public Function SaveConfiguration() As Boolean
        Dim SavingLocation As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "/ZenUnit/config.dat"
        Dim SavingFileStream As New FileStream(SavingLocation, FileMode.Create)
        Dim SavingFormatter As New BinaryFormatter()
        SavingFormatter.Serialize(SavingFileStream, ActiveConfiguration)
        SavingFileStream.Close()
    End Function
End Module
