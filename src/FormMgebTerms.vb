''' <summary>
''' Displays the terms text from a file and records the user's acceptance. Agreeing writes a
''' username and timestamp record to a version-named file, sets the acceptance flag, logs the event
''' and closes the form; Back closes without recording anything.
''' </summary>
Public Class FormMgebTerms
    Private Sub ButtonBack_Click(sender As Object, e As EventArgs) Handles ButtonBack.Click
        Me.Close()
    End Sub

    Private Sub ButtonAgree_Click(sender As Object, e As EventArgs) Handles ButtonAgree.Click

        Dim version As FileVersionInfo = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Dim strVer As String = version.FileMajorPart & "." & version.FileMinorPart & "." & version.FileBuildPart & "." & version.FilePrivatePart
        version = Nothing

        Dim fn As String = root & "Mgeb" & strVer & ".crt"
        Dim writeValues As New Dictionary(Of String, String)
        Dim asb As String = ""

        writeValues.Add("Username", current_username)
        writeValues.Add("Last Make Username", current_username)
        writeValues.Add("Last Make Date", DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss"))

        fw.InsertRecord(fn, writeValues)

        ' Set only after the record is written; if InsertRecord throws, neither the flag nor the
        ' log entry is made.
        current_mgebterms = True
        log = "MT-0001 : Agree and accepted MGeB Payer Terms and Conditions"
        logstatus = "Accepted"
        Call logUAL()

        Me.Close()

    End Sub

    Private Sub FormMgebTerms_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            ' Runs on every activation; any read or indexing failure disables Agree, so acceptance
            ' cannot be recorded without the terms shown.
            Dim ctr As String() = fr.ReadFile(root & "MMPCtc.html")
            WebBrowser1.DocumentText = ctr(0)
            ButtonAgree.Enabled = True
        Catch ex As Exception
            ButtonAgree.Enabled = False

        End Try

    End Sub
End Class
