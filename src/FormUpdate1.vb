Imports System.IO
Imports Ionic.Zip

''' <summary>
''' Upgrade System: reads an upgrade package (a zip protected with zippassword that holds
''' version.txt and updatelog.txt beside the program's files), backs up root into a
''' backup_ralmelix_UPGRADE zip that Restore takes, and puts the package's files into root.
''' </summary>
Public Class FormUpdate1

    Private Sub ButtonBack_Click(sender As Object, e As EventArgs) Handles ButtonBack.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Extracts the named entry into memory with zippassword and returns its text trimmed of
    ''' surrounding white space. A missing entry or a failed extraction throws, which
    ''' ButtonBrowse_Click turns into UPG-0001.
    ''' </summary>
    Private Function ReadEntry(zip As ZipFile, name As String) As String
        Dim ms As New MemoryStream
        zip(name).ExtractWithPassword(ms, zippassword)
        ' Extraction leaves the stream at its end, so rewinding lets the reader start from the
        ' first byte.
        ms.Position = 0
        Using reader As New StreamReader(ms)
            Return reader.ReadToEnd.Trim
        End Using
    End Function

    Private Sub ButtonBrowse_Click(sender As Object, e As EventArgs) Handles ButtonBrowse.Click
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The running assembly's file version is read as four dotted parts. It is only shown
        ' beside the package's version, and the two are not compared.
        Dim vi As FileVersionInfo = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Dim appversion As String = vi.FileMajorPart & "." & vi.FileMinorPart & "." & vi.FileBuildPart & "." & vi.FilePrivatePart
        ' appzippath is set before the entries are read. Upgrade therefore stays disabled until
        ' both reads succeed, and ButtonUpgrade_Click never acts on a package that failed here.
        ButtonUpgrade.Enabled = False
        Try
            appzippath = OpenFileDialog1.FileName
            Using zip As ZipFile = ZipFile.Read(appzippath)
                appzipversion = ReadEntry(zip, versionfileinzip)
                appzipupdatelog = ReadEntry(zip, updateloginzip)
            End Using
            TextBoxPath.Text = appzippath
            LabelVersion.Text = "Current version: " & appversion & "    New version: " & appzipversion
            TextBoxLog.Text = appzipupdatelog
            ButtonUpgrade.Enabled = True
        Catch ex As Exception
            log = "UPG-0001 : Invalid upgrade package."
            MsgBox(log)
            logSEL()
        End Try
    End Sub

    ''' <summary>
    ''' Files in use (the program and its libraries) are renamed to .old first; login deletes them.
    ''' </summary>
    Private Sub ButtonUpgrade_Click(sender As Object, e As EventArgs) Handles ButtonUpgrade.Click
        If MsgBox("Confirm to upgrade to version " & appzipversion & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' With no backup folder set, the backup goes under root's temp folder.
        If String.IsNullOrEmpty(appbackupfolder) Then appbackupfolder = root & "temp\"
        Try
            ' The backup of root is written before any package file is extracted. The
            ' yyyyMMddHHmmss stamp keeps backups taken in different seconds apart.
            Using zip As New ZipFile()
                zip.Password = zippassword
                zip.Encryption = EncryptionAlgorithm.WinZipAes256
                zip.AddDirectory(root)
                zip.Save(appbackupfolder & "backup_ralmelix_UPGRADE_" & Date.Now.ToString("yyyyMMddHHmmss") & ".bk")
            End Using
            Using zip As ZipFile = ZipFile.Read(appzippath)
                For Each entry As ZipEntry In zip
                    ' Directory entries are passed over, as are entries whose path IsInsideFolder
                    ' rejects for root.
                    If entry.IsDirectory Or Not FormOperation.IsInsideFolder(root, entry.FileName) Then Continue For
                    Dim target As String = Path.Combine(root, entry.FileName)
                    ' An existing .exe or .dll is moved aside to .old. An earlier .old is deleted
                    ' first because File.Move throws when its target exists, and File.Delete does
                    ' nothing when there is none. EndsWith is case-sensitive, so ".EXE" does not
                    ' match.
                    If File.Exists(target) And (target.EndsWith(".exe") Or target.EndsWith(".dll")) Then
                        File.Delete(target & ".old")
                        File.Move(target, target & ".old")
                    End If
                    entry.ExtractWithPassword(root, ExtractExistingFileAction.OverwriteSilently, zippassword)
                Next
            End Using
            log = "UPG-0011 : Upgraded to version " & appzipversion & ". Please restart the program."
        Catch ex As Exception
            ' Files extracted before the failure stay in root.
            log = "UPG-0002 : Upgrade failed. " & ex.Message
        End Try
        MsgBox(log)
        logSEL()
        Me.Close()
    End Sub
End Class
