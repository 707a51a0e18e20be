' Module-wide settings for an update zip read with Ionic.Zip, including the names of its version
' and update-log entries.
Imports Ionic.Zip

Module ModuleUpgrade
    Public appzippath As String
    Public appbackupfolder As String
    Public appzipversion As String
    Public appzipupdatelog As String
    Public zippassword = "<ZIP_PASSWORD>"
    Public versionfileinzip = "version.txt"
    Public updateloginzip = "updatelog.txt"

End Module
