Imports System.Collections.Concurrent
Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' Drives the program's real forms: every test body runs on one UI thread (My.Forms keeps its
''' default instances per thread), a timer there answers message boxes, file dialogs and the
''' program's own dialogs, and Module1.root points at a fresh folder seeded through the store.
''' </summary>
Friend Module Harness
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Public ReadOnly Files As New Queue(Of String)
    Public ReadOnly Dialogs As New Queue(Of Action(Of Form))
    Private ReadOnly Handled As New HashSet(Of Form)
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private UiThread As Thread
    Private Failure As Exception

    Public ReadOnly Property Forms As Global.ralmelix.My.MyProject.MyForms
        Get
            Return Global.ralmelix.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Runs body on the UI thread and rethrows what it, or a dialog action, threw.</summary>
    Public Sub OnUI(body As Action)
        SyncLock Work
            If UiThread Is Nothing Then
                UiThread = New Thread(AddressOf RunLoop)
                UiThread.SetApartmentState(ApartmentState.STA)
                UiThread.IsBackground = True
                UiThread.Start()
            End If
        End SyncLock
        Dim done As New ManualResetEventSlim
        Work.Add(Sub()
                     Try
                         Failure = Nothing
                         body()
                         Application.DoEvents()
                     Catch ex As Exception
                         If Failure Is Nothing Then Failure = ex
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        If Not done.Wait(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("UI thread stuck on: " & String.Join(", ", Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).Select(Function(f) f.GetType().Name & ":" & f.Text)) & "; messages: " & String.Join(" | ", Messages))
        If Failure IsNot Nothing Then ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    Private Sub RunLoop()
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, AddressOf Answer
        timer.Start()
        For Each item In Work.GetConsumingEnumerable()
            item()
        Next
        timer.Dispose()
    End Sub

    ''' <summary>Closes every form and ends the UI thread, so that the test domain can unload.</summary>
    Public Sub Finish()
        If UiThread Is Nothing Then Return
        OnUI(AddressOf DisposeForms)
        Work.CompleteAdding()
        UiThread.Join(10000)
    End Sub

    ''' <summary>
    ''' Disposes the open forms and the program's default instances (hidden dialogs too), so
    ''' that the next test gets new ones and none is left for the finalizer.
    ''' </summary>
    Private Sub DisposeForms()
        Dim instances = Forms.GetType().GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Select(Function(fi) TryCast(fi.GetValue(Forms), Form))
        For Each f In Application.OpenForms.Cast(Of Form).Concat(instances).Where(Function(x) x IsNot Nothing).ToArray()
            Try
                f.Dispose()
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        Handled.RemoveWhere(Function(f) Not f.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If Not f.Visible Or Handled.Contains(f) Then Continue For
            Try
                If f.GetType().Name = "MessageBoxForm" Then
                    Handled.Add(f)
                    Messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                    f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.Yes)
                ElseIf f.GetType().Name = "DialogForm" Then
                    Handled.Add(f)
                    Dim all = AllControls(f)
                    Dim ok As Button = all.OfType(Of Button).First(Function(b) b.Text = "Open" Or b.Text = "Save" Or b.Text = "OK")
                    If Files.Count = 0 Then
                        f.DialogResult = DialogResult.Cancel
                    Else
                        Dim name = Files.Dequeue()
                        f.BeginInvoke(New MethodInvoker(Sub()
                                                            all.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = name
                                                            ok.PerformClick()
                                                        End Sub))
                    End If
                ElseIf f.Modal And Dialogs.Count > 0 Then
                    ' Run from the dialog's own message loop: Mono does not tick a timer whose
                    ' Tick is still running, and the action may raise message boxes of its own.
                    Handled.Add(f)
                    Dim action = Dialogs.Dequeue()
                    f.BeginInvoke(New MethodInvoker(Sub()
                                                        Try
                                                            action(f)
                                                        Catch ex As Exception
                                                            If Failure Is Nothing Then Failure = ex
                                                            f.Close()
                                                        Finally
                                                            Handled.Remove(f)
                                                        End Try
                                                    End Sub))
                End If
            Catch ex As Exception
                If Failure Is Nothing Then Failure = ex
                f.Close()
            End Try
        Next
    End Sub

    Public Function AllControls(parent As Control) As List(Of Control)
        Dim list As New List(Of Control)
        For Each c As Control In parent.Controls
            list.Add(c)
            list.AddRange(AllControls(c))
        Next
        Return list
    End Function

    ''' <summary>
    ''' A fresh program folder: no open forms, no session, the folders that FormMain makes, the
    ''' bank's configuration (fixed.crt, options.crt) and the users given as name/password/role
    ''' (role "Admin" or a role of roles.crt), each marked as having changed the password.
    ''' </summary>
    Public Function Fresh(ParamArray users As String()) As String
        DisposeForms()
        Messages.Clear() : Answers.Clear() : Files.Clear() : Dialogs.Clear() : Handled.Clear()
        Dim dir = Path.Combine(Path.GetTempPath(), "ralmelix-test-" & Guid.NewGuid().ToString("N").Substring(0, 8)) & "/"
        Directory.CreateDirectory(dir & "system")
        For Each page In Directory.GetFiles(Path.GetDirectoryName(GetType(FormMain).Assembly.Location), "*tc.html")
            File.Copy(page, dir & Path.GetFileName(page))
        Next
        root = dir
        current_username = "" : current_permission = "" : current_role = "" : current_special = "" : current_password = ""
        enc_special = "" : paymentmethod = ""
        Seed("system\fixed.crt", {"Debit Account", "1234567890"})
        Seed("system\fixed.crt", {"Account Name", "Test Company"})
        Seed("system\fixed.crt", {"Client ID", "51000"})
        Seed("system\options.crt", {"Field", "Receiving Bank ID", "AFFIN", "100002322 - AFFIN BANK", "AMBANK", "100002089 - AMBANK"})
        For i = 0 To users.Length - 1 Step 3
            AddUser(users(i), users(i + 1), users(i + 2))
        Next
        Forms.FormMain.Show()
        Return dir
    End Function

    Public Sub AddUser(name As String, password As String, role As String, Optional special As String = "")
        Seed("system\users.crt", {"Username", name, "Password", password, "Role", role, "Status", "Active", "Special", special,
             "Last Make Username", "admin", "Last Amend Username", "admin", "Last Make Date", "01/01/2026 00:00:00", "Last Amend Date", "01/01/2026 00:00:00"})
        Seed("system\cp.crt", {"Username", name})
    End Sub

    ''' <summary>Appends one record of key, value pairs to root-relative file through the store.</summary>
    Public Sub Seed(file As String, pairs As String())
        Dim rec As New Dictionary(Of String, String)
        For i = 0 To pairs.Length - 1 Step 2
            rec.Add(pairs(i), pairs(i + 1))
        Next
        fw.InsertRecord(root & file, rec)
    End Sub

    Public Function Records(file As String) As List(Of Dictionary(Of String, String))
        Return fr.ReadFile(root & file).Where(Function(l) l <> "").Select(Function(l) fr.ReadRecord(l)).ToList()
    End Function

    ''' <summary>Logs in through FormMain's own controls.</summary>
    Public Sub Login(name As String, password As String)
        Application.DoEvents()
        Forms.FormMain.Show()
        Forms.FormMain.TextBox1.Text = name
        Forms.FormMain.TextBox2.Text = password
        Forms.FormMain.Button1.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks a control (a menu label, say) as a person would.</summary>
    Public Sub Press(c As Control)
        Raise(c, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Raises a control's event as Windows Forms does, e.g. Raise(grid, "OnCellEndEdit", args).</summary>
    Public Sub Raise(c As Object, method As String, e As EventArgs)
        c.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ''' <summary>Adds a grid row with the given column values and ends its edit, which saves the batch.</summary>
    Public Sub TypeRow(grid As DataGridView, ParamArray cells As String())
        Dim row = grid.Rows(grid.Rows.Add())
        For i = 0 To cells.Length - 1 Step 2
            row.Cells(cells(i)).Value = cells(i + 1)
        Next
        Raise(grid, "OnCellEndEdit", New DataGridViewCellEventArgs(3, row.Index))
    End Sub

    ''' <summary>Clicks a grid cell as a person does: focus, then the grid's own mouse down, up and click in the cell.</summary>
    Public Sub ClickCell(grid As DataGridView, column As Integer, row As Integer)
        grid.Focus()
        Dim r = grid.GetCellDisplayRectangle(column, row, False)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        Raise(grid, "OnMouseDown", e)
        Raise(grid, "OnMouseUp", e)
        Raise(grid, "OnMouseClick", e)
    End Sub

    ''' <summary>Pastes lines of tab-separated cells into grid at row 0, column, as Ctrl+V does.</summary>
    Public Sub Paste(grid As DataGridView, column As Integer, ParamArray lines As String())
        Clipboard.SetText(String.Join(vbCrLf, lines))
        ' A click: the cell becomes current, then the grid gets the mouse down.
        grid.CurrentCell = grid.Rows(0).Cells(column)
        Raise(grid, "OnCellMouseDown", New DataGridViewCellMouseEventArgs(column, 0, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
        Raise(grid, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.V))
    End Sub

    ''' <summary>Records that the user accepted the terms of this version for the given methods.</summary>
    Public Sub AcceptTerms(user As String, ParamArray methods As String())
        Dim vi = FileVersionInfo.GetVersionInfo(GetType(FormMain).Assembly.Location)
        For Each m In methods
            Seed(m & vi.FileMajorPart & "." & vi.FileMinorPart & "." & vi.FileBuildPart & "." & vi.FilePrivatePart & ".crt", {"Username", user})
        Next
    End Sub

    Public Sub SeedRole(role As String, permission As String, Optional status As String = "Active")
        Seed("system\roles.crt", {"Role", role, "Permission", permission, "Status", status, "Last Make Username", "admin",
             "Last Amend Username", "admin", "Last Make Date", "01/01/2026 00:00:00", "Last Amend Date", "01/01/2026 00:00:00"})
    End Sub

    ''' <summary>Clicks a page element as a person would, through the browser stand-in.</summary>
    Public Sub ClickElement(browser As WebBrowser, id As String)
        browser.Document.GetElementById(id).RaiseEvent("onclick")
    End Sub

    ''' <summary>The id of the first element of the page whose name is name.</summary>
    Public Function IdByName(browser As WebBrowser, prefix As String, name As String) As String
        For i = 1 To 1000
            Dim el = browser.Document.GetElementById(prefix & i)
            If el IsNot Nothing AndAlso el.Name = prefix & name Then Return prefix & i
        Next
        Return Nothing
    End Function

    Public Function PageText(browser As WebBrowser) As String
        Return browser.Document.Body.InnerText
    End Function

    ''' <summary>The text of a PDF, by pdftotext of Debian's poppler-utils.</summary>
    Public Function PdfText(file As String) As String
        Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & file & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim text = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return text
    End Function

    Public Function Main() As FormOperation
        Return Forms.FormOperation
    End Function
End Module

<CollectionDefinition("UI")>
Public Class UICollection
    Implements ICollectionFixture(Of UIThread)
End Class

''' <summary>Every test class joins the "UI" collection: one at a time, one UI thread, ended at the close.</summary>
Public Class UIThread
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Finish()
    End Sub
End Class
