Imports System.IO
Imports System.Data.OleDb
Imports System.Math

''' <summary>
''' Shows the GIRO terms page and, on Agree, writes an acceptance record, sets current_giroterms and
''' logs the event.
''' </summary>
Public Class FormGiroTerms

    Private Sub ButtonBack_Click(sender As Object, e As EventArgs) Handles ButtonBack.Click
        Me.Close()
    End Sub

    Private Sub ButtonAgree_Click(sender As Object, e As EventArgs) Handles ButtonAgree.Click

        Dim vi As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Dim appversion As String = vi.FileMajorPart & "." & vi.FileMinorPart & "." & vi.FileBuildPart & "." & vi.FilePrivatePart
        vi = Nothing

        Dim path As String = root & "Giro" & appversion & ".crt"
        Dim lineswithmm As New Dictionary(Of String, String)
        Dim lines As String = ""

        ' The current username fills both the Username and Last Make Username entries.
        lineswithmm.Add("Username", current_username)
        lineswithmm.Add("Last Make Username", current_username)
        lineswithmm.Add("Last Make Date", DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss"))

        fw.InsertRecord(path, lineswithmm)

        ' Reached only if InsertRecord returns without throwing.
        current_giroterms = True

        ' log and logstatus are assigned before the argument-less logUAL call.
        log = "GT-0001 : Agree and accepted IBG Payer Terms and Conditions"
        logstatus = "Accepted"
        logUAL()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Activated fires on every refocus, so the page is reread each time; a read failure leaves the
    ''' browser unchanged and Agree disabled.
    ''' </summary>
    Private Sub FormGiroTerms_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            Dim lines() As String = fr.ReadFile(root & "GIROtc.html")
            ' Only the first element returned by ReadFile is shown, so the whole page must arrive
            ' in lines(0).
            WebBrowser1.DocumentText = lines(0)
            ButtonAgree.Enabled = True
        Catch ex As Exception
            ButtonAgree.Enabled = False
        End Try
    End Sub


End Class
