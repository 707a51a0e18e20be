''' <summary>
''' Shows the JomPAY payer terms page in an embedded browser and records the user's acceptance. Each
''' activation reloads the HTML from the root folder and enables Agree only if reading and display
''' succeed. Agree writes a record to a .crt file named with the executable's four-part file
''' version, sets the shared acceptance flag, logs the event and closes. Back closes without
''' recording anything.
''' </summary>
Public Class FormJomTerms

    Private Sub ButtonBack_Click(sender As Object, e As EventArgs) Handles ButtonBack.Click

        Me.Close()

    End Sub

    Private Sub ButtonAgree_Click(sender As Object, e As EventArgs) Handles ButtonAgree.Click

        Dim fullversion As String
        Dim defaultcrt As String
        Dim defaultcrtdic As Dictionary(Of String, String)
        Dim key As String
        Dim fv As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)
        fullversion = fv.FileMajorPart & "." & fv.FileMinorPart & "." & fv.FileBuildPart & "." & fv.FilePrivatePart
        fv = Nothing


        defaultcrt = root & "JomPAY" & fullversion & ".crt"
        defaultcrtdic = New Dictionary(Of String, String)

        key = ""

        defaultcrtdic.Add("Username", current_username)
        defaultcrtdic.Add("Last Make Username", current_username)
        ' The slash in this format becomes the current culture's date separator.
        defaultcrtdic.Add("Last Make Date", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))

        fw.InsertRecord(defaultcrt, defaultcrtdic)
        current_jompayterms = True

        log = "JT-0001 : Agree and accepted JomPAY Payer Terms and Conditions"
        logstatus = "Accepted"
        logUAL()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Activated fires whenever the form regains focus, so the page is reloaded each time, and only
    ''' the first element read is shown.
    ''' </summary>
    Private Sub FormJomTerms_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        Try

            Dim temp() As String

            temp = fr.ReadFile(root & "JomPAYtc.html")
            WebBrowser1.DocumentText = temp(0)
            ButtonAgree.Enabled = True

        Catch ex As Exception

            ' A read failure or an empty result (temp(0) then throws) disables Agree, so the terms
            ' cannot be accepted without being displayed.
            ButtonAgree.Enabled = False

        End Try

    End Sub

    Private Sub FormJomTerms_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub

End Class
