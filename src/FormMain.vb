Public Class FormMain

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim filepath As String = ""
        Dim lockpath As String = ""

        ' Every file in root ending in .old is removed before login. The Catch is empty, so one
        ' failed deletion silently stops the loop and login goes on. GetFiles sits outside the
        ' Try, so an exception it raises is not caught here.
        Dim tempfiles = IO.Directory.GetFiles(root)

        Try
            For Each tempfile As String In tempfiles
                If tempfile.EndsWith(".old") Then
                    IO.File.Delete(tempfile)
                End If
            Next
        Catch ex As Exception

        End Try

        ' Clears the shared payment flags so values from an earlier login do not carry over. Each
        ' flag is set again below only if the user appears in the matching file.
        paymentmethod = ""
        current_giroterms = False
        current_jompayterms = False
        current_mgebterms = False
        current_cp = False

        filepath = root & "system\users.crt"
        ' The first lookup runs with enc_special set to "Yes". If it returns empty, the lookup is
        ' repeated with enc_special empty. enc_special is left empty afterwards in every case, and
        ' an empty result from both lookups means the username is unknown.
        enc_special = "Yes"
        Dim get_enckey As String = fw.SeekRecord(filepath, "Username", TextBox1.Text)

        If get_enckey = "" Then enc_special = "" : get_enckey = fw.SeekRecord(filepath, "Username", TextBox1.Text)

        enc_special = ""

        ' An unknown username gets the same MAIN-0002 text as a wrong password further down, and
        ' both are logged.
        If get_enckey = "" Then
            log = "MAIN-0002 : Invalid username and/ or password."
            MsgBox(log)
            logSEL()
            Exit Sub
        End If

        Dim read_fileversion = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Dim current_fileversion = read_fileversion.FileMajorPart & "." & read_fileversion.FileMinorPart & "." & read_fileversion.FileBuildPart & "." & read_fileversion.FilePrivatePart
        read_fileversion = Nothing

        filepath = root & "JomPAY" & current_fileversion & ".crt"
        ' Only presence matters here: any non-empty result sets current_jompayterms, and the
        ' record itself is never read. Giro and Mgeb below follow the same pattern.
        Dim get_encystring As String = fw.SeekRecord(filepath, "Username", TextBox1.Text)

        If get_encystring = "" Then
        Else
            current_jompayterms = True
        End If


        filepath = root & "Giro" & current_fileversion & ".crt"


        get_encystring = ""

        get_encystring = fw.SeekRecord(filepath, "Username", TextBox1.Text)

        If get_encystring = "" Then
        Else
            current_giroterms = True
        End If


        filepath = root & "Mgeb" & current_fileversion & ".crt"


        get_encystring = ""

        get_encystring = fw.SeekRecord(filepath, "Username", TextBox1.Text)

        If get_encystring = "" Then
        Else
            current_mgebterms = True
        End If

        ' cp.crt carries no version in its name, so current_cp does not depend on the build.
        ' Windows accepts the forward slash in this path.
        filepath = root & "system/cp.crt"

        get_encystring = fw.SeekRecord(filepath, "Username", TextBox1.Text)

        If get_encystring = "" Then
        Else
            current_cp = True
        End If

        ' The record behind get_enckey must carry Password, Status and Role. Item throws if any of
        ' them is missing, whereas Special is optional below.
        Dim readDic = fr.ReadRecord(get_enckey)
        If (readDic.Item("Password") = TextBox2.Text) Then
            ' Any status other than exactly "Active" is refused and both boxes are cleared. Unlike
            ' a credential failure, this case writes no log entry.
            If Not readDic.Item("Status") = "Active" Then
                MsgBox("You are not authorized.")
                TextBox1.Text = ""
                TextBox2.Text = ""
                Exit Sub
            Else
                current_username = TextBox1.Text
                current_password = TextBox2.Text
                current_role = readDic.Item("Role")
                ' A record without Special makes Item throw. The Catch turns that into an empty
                ' current_special, and the next check also turns Nothing into "".
                Try
                    current_special = readDic.Item("Special")
                Catch ex As Exception
                    current_special = ""
                End Try

                If current_special Is Nothing Then current_special = ""

                current_logintime = Now

                ' Only the role "Admin" skips roles.crt and receives the permission "Admin". Every
                ' other role needs an Active record in system\roles.crt with a non-empty
                ' Permission.
                If current_role <> "Admin" Then
                    Dim key As String = fw.SeekRecord(root & "system\roles.crt", "Role", current_role)
                    Dim readDic2 = fr.ReadRecord(key)

                    If readDic2.Item("Status") = "Active" Then

                        current_permission = readDic2.Item("Permission")

                        ' An empty permission stops the login with MAIN-0003, and the username and
                        ' password boxes keep their text.
                        If String.IsNullOrEmpty(current_permission) Then
                            log = "MAIN-0003 : Invalid role, no permission given."
                            MsgBox(log)
                            logSEL()
                            Exit Sub
                        Else
                            TextBox1.Text = ""
                            TextBox2.Text = ""
                            ' checkPid runs before the session test, and writePid runs only after
                            ' the test passes. current_username was set above, so a user "amy" is
                            ' blocked while root\system\amy.pid exists.
                            checkPid()
                            Dim filepath2 = root & "system\" & current_username & ".pid"
                            If IO.File.Exists(filepath2) Then
                                log = "MAIN-0003 : Duplicate Login. Please log out from another computer."
                                MsgBox(log)
                                logSEL()
                                Exit Sub
                            Else
                                writePid()
                                ' The login form is hidden, not closed, before FormOperation is
                                ' initialised and shown.
                                Me.Hide()
                                FormOperation.Init()
                                FormOperation.Show()
                            End If

                        End If
                    Else
                        ' An inactive role gets the same message and clearing as an inactive user.
                        MsgBox("You are not authorized.")
                        TextBox1.Text = ""
                        TextBox2.Text = ""
                        Exit Sub
                    End If
                Else
                    ' The admin path repeats the same .pid session check as the non-admin path.
                    current_permission = "Admin"
                    TextBox1.Text = ""
                    TextBox2.Text = ""
                    checkPid()
                    Dim filepath2 = root & "system\" & current_username & ".pid"
                    If IO.File.Exists(filepath2) Then
                        log = "MAIN-0003 : Duplicate Login. Please log out from another computer."
                        MsgBox(log)
                        logSEL()
                        Exit Sub
                    Else
                        writePid()
                        Me.Hide()
                        FormOperation.Init()
                        FormOperation.Show()
                    End If
                End If

            End If
        Else
            ' Reached when the username exists but the password text does not match exactly.
            log = "MAIN-0002 : Invalid username and/ or password."
            MsgBox(log)
            logSEL()
        End If

    End Sub

    ''' <summary>
    ''' Reads every *.crt in root\init twice. The first pass only validates and records which record
    ''' types occur, and any rejection exits before anything is written. After the user confirms,
    ''' the second pass writes records into the system files and deletes each init file.
    ''' </summary>
    Private Sub readInitFiles()
        Dim folder As New IO.DirectoryInfo(root & "init\")
        Dim files = folder.GetFiles("*.crt")

        Dim encdecr As New EncDecFileReader
        Dim filedata As String()
        Dim readDic As Dictionary(Of String, String)
        Dim fileid As String
        Dim filecheck As String
        Dim hasresetadmin As Boolean = False
        Dim hasfixedoptions As Boolean = False
        Dim hasfixedvalues As Boolean = False

        ' Loads the current fixed values first because the validation below compares against
        ' current_accountname. Each record sets at most one value, tested in the order Debit
        ' Account, Account Name, Client ID.
        filedata = encdecr.ReadFile(root & "system\fixed.crt")
        Dim readDic2 As Dictionary(Of String, String)

        For Each line In filedata
            readDic2 = encdecr.ReadRecord(line)

            If ContainsDic(readDic2.Keys, "Debit Account") Then
                current_debitaccount = readDic2.Item("Debit Account")

            ElseIf ContainsDic(readDic2.Keys, "Account Name") Then
                current_accountname = readDic2.Item("Account Name")

            ElseIf ContainsDic(readDic2.Keys, "Client ID") Then
                current_clientid = readDic2.Item("Client ID")

            End If
        Next

        For Each file2 In files

            filedata = encdecr.ReadFile(file2.FullName)

            For Each line In filedata


                ' Blank lines are skipped in both passes.
                If line = "" Then
                Else

                    readDic = encdecr.ReadRecord(line)

                    If ContainsDic(readDic.Keys, "Type") Then
                        ' Type is removed so that the first remaining key becomes the lookup key.
                        ' If fixed.crt exists, the key IndexDic gives for position 0 and its value
                        ' must already be found there, or the file is rejected with MAIN-0004. For
                        ' example, a record with Account Name N must match an existing record and
                        ' N must also equal current_accountname.
                        If readDic.Item("Type") = "Fixed Values" Then
                            fileid = root & "system\fixed.crt"
                            readDic.Remove("Type")
                            If IO.File.Exists(fileid) Then
                                filecheck = fw.SeekRecordKey(fileid, IndexDic(readDic.Keys, 0), readDic.Item(IndexDic(readDic.Keys, 0)))
                                If filecheck = "" Then
                                    log = "MAIN-0004 : Invalid file."
                                    MsgBox(log)
                                    logSEL()
                                    Exit Sub
                                Else
                                    If ContainsDic(readDic.Keys, "Account Name") Then
                                        If Not readDic.Item("Account Name") = current_accountname Then
                                            log = "MAIN-0004 : Invalid file."
                                            MsgBox(log)
                                            logSEL()
                                            Exit Sub
                                        End If

                                    End If

                                End If
                            Else
                            End If
                            ' hasfixedvalues is set only by a Fixed Values record carrying Client
                            ' ID, including when fixed.crt does not yet exist.
                            If ContainsDic(readDic.Keys, "Client ID") Then
                                hasfixedvalues = True
                            End If

                        ElseIf readDic.Item("Type") = "Fixed Options" Then
                            hasfixedoptions = True

                        ElseIf readDic.Item("Type") = "Reset Admin" Then
                            hasresetadmin = True

                        End If
                    End If

                End If

            Next
        Next

        ' Picks the prompt from the types seen. Reset Admin alone asks to reset the password.
        ' Fixed Options without Client ID asks to import, so Reset Admin plus Fixed Options also
        ' lands there. Anything else, including no recognised type, asks to initialise. Declining
        ' exits with nothing written and the init files left in place.
        If hasresetadmin = True And hasfixedvalues = False And hasfixedoptions = False Then
            If MsgBox("Confirm to reset Superuser password?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub
        ElseIf hasfixedoptions = True And hasfixedvalues = False Then
            If MsgBox("Confirm to import crt file?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub
        Else
            If MsgBox("Confirm to initialize system?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub
        End If

        For Each file2 In files

            filedata = encdecr.ReadFile(file2.FullName)

            For Each line In filedata

                If line = "" Then
                Else

                    readDic = encdecr.ReadRecord(line)

                    ' Expiry is checked only in this second pass. A past expiry logs MAIN-0001 and
                    ' ends the whole program, even though records read earlier have already been
                    ' written. A record holding both Expiry and Type is treated only as an expiry.
                    If ContainsDic(readDic.Keys, "Expiry") Then
                        If CDate(readDic.Item("Expiry")).Ticks < Date.Now.Ticks Then
                            log = "MAIN-0001 : File expired."
                            MsgBox(log)
                            logSEL()
                            End
                        End If
                    ElseIf ContainsDic(readDic.Keys, "Type") Then
                        ' Fixed Values records are merged by their first key after Type is
                        ' removed. A match is updated, otherwise a record is inserted, and
                        ' insertion is also used when fixed.crt is absent.
                        If readDic.Item("Type") = "Fixed Values" Then
                            fileid = root & "system\fixed.crt"
                            readDic.Remove("Type")
                            If IO.File.Exists(fileid) Then
                                filecheck = fw.SeekRecordKey(fileid, IndexDic(readDic.Keys, 0), readDic.Item(IndexDic(readDic.Keys, 0)))
                                If filecheck = "" Then
                                    ' create record
                                    fw.InsertRecord(fileid, readDic)
                                Else
                                    ' replace record
                                    fw.UpdateRecord(fileid, filecheck, readDic)
                                End If
                            Else
                                ' create file
                                fw.InsertRecord(fileid, readDic)
                            End If
                        ElseIf readDic.Item("Type") = "Fixed Options" Then
                            ' Options are keyed by Field, which must be present or Item throws. A
                            ' re-imported Field replaces its earlier record.
                            fileid = root & "system\options.crt"
                            readDic.Remove("Type")
                            If IO.File.Exists(fileid) Then
                                filecheck = fw.SeekRecordKey(fileid, "Field", readDic.Item("Field"))
                                If filecheck = "" Then
                                    ' create record
                                    fw.InsertRecord(fileid, readDic)
                                Else
                                    ' replace record
                                    fw.UpdateRecord(fileid, filecheck, readDic)
                                End If
                            Else
                                ' create file
                                fw.InsertRecord(fileid, readDic)
                            End If
                        ElseIf readDic.Item("Type") = "Reset Admin" Then
                            ' Role Admin, Special Yes and Status Active are added before writing.
                            ' Add throws if the init record already holds any of these keys, and
                            ' the user is matched by Username.
                            fileid = root & "system\users.crt"
                            readDic.Remove("Type")
                            readDic.Add("Role", "Admin")
                            readDic.Add("Special", "Yes")
                            readDic.Add("Status", "Active")

                            If IO.File.Exists(fileid) Then
                                filecheck = fw.SeekRecordKey(fileid, "Username", readDic.Item("Username"))
                                If filecheck = "" Then
                                    ' create record
                                    fw.InsertRecord(fileid, readDic)
                                Else
                                    ' replace record
                                    fw.UpdateRecord(fileid, filecheck, readDic)
                                End If
                            Else
                                ' create file
                                fw.InsertRecord(fileid, readDic)
                            End If
                        End If
                    End If

                End If

            Next

            ' An init file is deleted only after all its lines are handled. An exception part-way
            ' leaves it and every later file in init for the caller's Catch to log.
            IO.File.Delete(file2.FullName)
        Next

        ' Uses the same three-way choice as the confirmation prompt, so the message matches what
        ' was confirmed.
        If hasresetadmin = True And hasfixedvalues = False And hasfixedoptions = False Then
            MsgBox("Password reset successfully.")
        ElseIf hasfixedoptions = True And hasfixedvalues = False Then
            MsgBox("Master Bank Listing imported successfully.")
        Else
            MsgBox("System initialized successfully.")
        End If

    End Sub

    ''' <summary>
    ''' Writes a set of sample files: an init config with an expiry, fixed values, a bank option
    ''' list and an admin reset record, plus a two-line payment data file and matching SEL and UAL
    ''' log files.
    ''' </summary>
    Private Sub initFiles()
        Dim encdecw As New EncDecFileWriter
        Dim writeDic As New Dictionary(Of String, String)
        Dim filedata As New List(Of String)
        Dim filename As String

        ' This yyyy-MM-dd HH:mm:ss text is what CDate parses in readInitFiles. Being one day
        ' ahead, the file ends the program if imported more than a day later.
        writeDic.Add("Expiry", Date.Now.AddDays(1).ToString("yyyy-MM-dd HH:mm:ss"))
        filedata.Add(encdecw.WriteRecord(writeDic))
        writeDic.Clear()

        ' Each fixed value gets its own record because readInitFiles matches fixed.crt records by
        ' the first key left after Type is removed.
        writeDic.Add("Type", "Fixed Values")
        writeDic.Add("Debit Account", "1234567890")
        filedata.Add(encdecw.WriteRecord(writeDic))
        writeDic.Clear()

        writeDic.Add("Type", "Fixed Values")
        writeDic.Add("Client ID", "51000")
        filedata.Add(encdecw.WriteRecord(writeDic))
        writeDic.Clear()

        writeDic.Add("Type", "Fixed Values")
        writeDic.Add("Account Name", "Test Company ABC")
        filedata.Add(encdecw.WriteRecord(writeDic))
        writeDic.Clear()

        ' One options record holds the whole list for a Field. Each key after Field maps a short
        ' code to its display text.
        writeDic.Add("Type", "Fixed Options")
        writeDic.Add("Field", "Receiving Bank ID")
        writeDic.Add("AFFIN", "100002322 - AFFIN BANK")
        writeDic.Add("ARBIC", "100003509 - AL RAJHI BANKING & INVESTMENT CORPORATION")
        writeDic.Add("ALLIANCE", "100002128 - ALLIANCE BANK")
        writeDic.Add("AMBANK", "100002089 - AMBANK")
        filedata.Add(encdecw.WriteRecord(writeDic))
        writeDic.Clear()

        ' Carries only Username and Password; Role, Special and Status are added when
        ' readInitFiles imports it.
        writeDic.Add("Type", "Reset Admin")
        writeDic.Add("Username", "admin")
        writeDic.Add("Password", "1qaz2wsx")
        filedata.Add(encdecw.WriteRecord(writeDic))
        writeDic.Clear()

        encdecw.WriteFile(filedata.ToArray, root & "init\dormeria_config.crt")
        filedata.Clear()
        writeDic.Clear()

        ' The same fixed prefix names both the file and its folder under data, with a timestamp
        ' keeping file names apart.
        filename = "141029_" & Date.Now.ToString("yyyyMMddHHmmss") & ".dat"
        writeDic.Add("Filename", filename)
        writeDic.Add("Line", "1")
        ' Total RM repeats on every line and equals the sum of the line amounts: 2700.00 + 2300.00
        ' = 5000.00.
        writeDic.Add("Total RM", "5000.00")
        writeDic.Add("Value Date", "141029")
        writeDic.Add("Debit Account", "1234567890")
        writeDic.Add("Beneficiary Name", "A1")
        writeDic.Add("Beneficiary Account", "B1")
        writeDic.Add("Amount", "2700.00")
        writeDic.Add("Receiving Bank ID", "D1")
        writeDic.Add("Recipient Other Payment Details", "E1")
        writeDic.Add("Recipient Reference", "F1")
        writeDic.Add("New IC", "G1")
        writeDic.Add("Old IC", "H1")
        writeDic.Add("Business Reg No", "I1")
        writeDic.Add("Passport No", "J1")
        filedata.Add(encdecw.WriteRecord(writeDic))
        writeDic.Clear()
        writeDic.Add("Filename", filename)
        writeDic.Add("Line", "2")
        writeDic.Add("Total RM", "5000.00")
        writeDic.Add("Value Date", "141029")
        writeDic.Add("Debit Account", "1234567890")
        writeDic.Add("Beneficiary Name", "A2")
        writeDic.Add("Beneficiary Account", "B2")
        writeDic.Add("Amount", "2300.00")
        writeDic.Add("Receiving Bank ID", "D2")
        writeDic.Add("Recipient Other Payment Details", "E2")
        writeDic.Add("Recipient Reference", "F2")
        writeDic.Add("New IC", "G2")
        writeDic.Add("Old IC", "H2")
        writeDic.Add("Business Reg No", "I2")
        writeDic.Add("Passport No", "J2")
        filedata.Add(encdecw.WriteRecord(writeDic))
        writeDic.Clear()

        encdecw.WriteFile(filedata.ToArray, root & "data\141029\" & filename)
        ' filedata is cleared after each WriteFile so every file holds only its own records, just
        ' as writeDic is cleared after each record.
        filedata.Clear()

        ' The yyMMdd name is reused for both the SEL and the UAL log file, in separate folders.
        filename = Date.Now.ToString("yyMMdd") & ".dat"
        writeDic.Add("Filename", filename)
        writeDic.Add("Type", "SEL")
        writeDic.Add("Log Description", "1")
        writeDic.Add("Date and Time", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
        filedata.Add(encdecw.WriteRecord(writeDic))
        writeDic.Clear()
        writeDic.Add("Filename", filename)
        writeDic.Add("Type", "SEL")
        writeDic.Add("Log Description", "2")
        writeDic.Add("Date and Time", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
        filedata.Add(encdecw.WriteRecord(writeDic))
        writeDic.Clear()

        encdecw.WriteFile(filedata.ToArray, root & "log\sel\" & filename)
        filedata.Clear()

        writeDic.Add("Filename", filename)
        writeDic.Add("Type", "UAL")
        writeDic.Add("Log Description", "1")
        writeDic.Add("Date and Time", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
        filedata.Add(encdecw.WriteRecord(writeDic))
        writeDic.Clear()
        writeDic.Add("Filename", filename)
        writeDic.Add("Type", "UAL")
        writeDic.Add("Log Description", "2")
        writeDic.Add("Date and Time", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
        filedata.Add(encdecw.WriteRecord(writeDic))
        writeDic.Clear()

        encdecw.WriteFile(filedata.ToArray, root & "log\ual\" & filename)

    End Sub

    ''' <summary>
    ''' Builds the folder layout under root on startup, with a parent folder checked before its
    ''' subfolder, as with datajom and datajom/jepf.
    ''' </summary>
    Private Sub FormMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            If Not IO.Directory.Exists(root & "data") Then
                IO.Directory.CreateDirectory(root & "data")
            End If

            If Not IO.Directory.Exists(root & "datajom") Then
                IO.Directory.CreateDirectory(root & "datajom")
            End If

            If Not IO.Directory.Exists(root & "datamgeb") Then
                IO.Directory.CreateDirectory(root & "datamgeb")
            End If

            If Not IO.Directory.Exists(root & "datajom/jepf") Then
                IO.Directory.CreateDirectory(root & "datajom/jepf")
            End If

            If Not IO.Directory.Exists(root & "data/epf") Then
                IO.Directory.CreateDirectory(root & "data/epf")
            End If

            If Not IO.Directory.Exists(root & "temp") Then
                IO.Directory.CreateDirectory(root & "temp")
            End If

            If Not IO.Directory.Exists(root & "init") Then
                IO.Directory.CreateDirectory(root & "init")
            End If

            If Not IO.Directory.Exists(root & "log") Then
                IO.Directory.CreateDirectory(root & "log")
            End If

            If Not IO.Directory.Exists(root & "log/epf") Then
                IO.Directory.CreateDirectory(root & "log/epf")
            End If

            If Not IO.Directory.Exists(root & "log/ejf") Then
                IO.Directory.CreateDirectory(root & "log/ejf")
            End If

            If Not IO.Directory.Exists(root & "log/br") Then
                IO.Directory.CreateDirectory(root & "log/br")
            End If

            If Not IO.Directory.Exists(root & "log/md") Then
                IO.Directory.CreateDirectory(root & "log/md")
            End If

            If Not IO.Directory.Exists(root & "log/mdjom") Then
                IO.Directory.CreateDirectory(root & "log/mdjom")
            End If

            If Not IO.Directory.Exists(root & "log/mdmgeb") Then
                IO.Directory.CreateDirectory(root & "log/mdmgeb")
            End If

            If Not IO.Directory.Exists(root & "log/mdmgebreport") Then
                IO.Directory.CreateDirectory(root & "log/mdmgebreport")
            End If


            If Not IO.Directory.Exists(root & "log/sel") Then
                IO.Directory.CreateDirectory(root & "log/sel")
            End If

            If Not IO.Directory.Exists(root & "log/ual") Then
                IO.Directory.CreateDirectory(root & "log/ual")
            End If

            If Not IO.Directory.Exists(root & "system") Then
                IO.Directory.CreateDirectory(root & "system")
            End If

        Catch ex As Exception
            ' The message box shows only the exception message. The logged text also gets the
            ' inner exception, or an empty tail, after " || ". Folders after the failing one are
            ' not created.
            log = "EX-0001 : " & ex.Message
            MsgBox(log)
            If ex.InnerException IsNot Nothing Then
                log = log & " || " & ex.InnerException.ToString
            Else
                log = log & " || "
            End If
            logSEL()
        End Try

    End Sub

    ''' <summary>
    ''' Builds a password request file. The first record is a Request Date five days ahead, and it
    ''' is followed by the lines of system\fixed.crt exactly as ReadFile returned them. The steps
    ''' match ButtonResetPassword_Click.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        If MsgBox("Are you sure you want to reset Superuser Password?", MsgBoxStyle.YesNo, "Generate Password Request File") = MsgBoxResult.Yes Then
            If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                Dim encdecw As New EncDecFileWriter
                Dim encdecr As New EncDecFileReader
                Dim writeDic As New Dictionary(Of String, String)
                Dim filedata As New List(Of String)
                Dim filedata2 As String()

                filedata2 = encdecr.ReadFile(root & "system\fixed.crt")
                writeDic.Add("Request Date", Date.Now.AddDays(5).ToString("yyyy-MM-dd HH:mm:ss"))
                filedata.Add(encdecw.WriteRecord(writeDic))
                writeDic.Clear()
                ' The fixed.crt lines are appended as read, without being parsed or rewritten.
                filedata.AddRange(filedata2)

                encdecw.WriteFile(filedata.ToArray, SaveFileDialog1.FileName)
                MsgBox("Please submit " & SaveFileDialog1.FileName & " to Dormeria Global e-Banking.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces the init config file with the chosen file and then imports. Any other .crt already
    ''' in init is processed too, and any exception from the copy or the import is shown and logged
    ''' as EX-0001.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            Try
                If IO.File.Exists(root & "init\dormeria_config.crt") Then IO.File.Delete(root & "init\dormeria_config.crt")
                IO.File.Copy(OpenFileDialog1.FileName, root & "init\dormeria_config.crt")
                readInitFiles()
            Catch ex As Exception
                log = "EX-0001 : " & ex.Message
                MsgBox(log)
                If ex.InnerException IsNot Nothing Then
                    log = log & " || " & ex.InnerException.ToString
                Else
                    log = log & " || "
                End If
                logSEL()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Lists what the setup screen offers while the pointer is over the tips label; MouseLeave
    ''' hides it again.
    ''' </summary>
    Private Sub LabelTips_MouseEnter(sender As Object, e As EventArgs) Handles LabelTips.MouseEnter
        LabelTipsText.Text = "Company Profile Setup" & vbCrLf & "Superuser Password Reset" & vbCrLf & "Import Giro Bank Listing"
        LabelTipsText.Show()
    End Sub

    Private Sub LabelTips_MouseLeave(sender As Object, e As EventArgs) Handles LabelTips.MouseLeave
        LabelTipsText.Hide()
    End Sub

    ''' <summary>
    ''' Hiding the login panel reveals the setup controls beneath it; ButtonBack shows the panel
    ''' again.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        PanelLogin.Visible = False
    End Sub

    Private Sub ButtonBack_Click(sender As Object, e As EventArgs) Handles ButtonBack.Click
        PanelLogin.Visible = True
    End Sub

    ''' <summary>
    ''' Writes a Request Date five days ahead, then copies the lines of system\fixed.crt unchanged,
    ''' into the file chosen in the save dialog.
    ''' </summary>
    Private Sub ButtonResetPassword_Click(sender As Object, e As EventArgs) Handles ButtonResetPassword.Click
        If MsgBox("Are you sure you want to reset Superuser Password?", MsgBoxStyle.YesNo, "Generate Password Request File") = MsgBoxResult.Yes Then
            If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                Dim encdecw As New EncDecFileWriter
                Dim encdecr As New EncDecFileReader
                Dim writeDic As New Dictionary(Of String, String)
                Dim filedata As New List(Of String)
                Dim filedata2 As String()

                filedata2 = encdecr.ReadFile(root & "system\fixed.crt")
                writeDic.Add("Request Date", Date.Now.AddDays(5).ToString("yyyy-MM-dd HH:mm:ss"))
                filedata.Add(encdecw.WriteRecord(writeDic))
                writeDic.Clear()
                filedata.AddRange(filedata2)

                encdecw.WriteFile(filedata.ToArray, SaveFileDialog1.FileName)
                MsgBox("Please submit " & SaveFileDialog1.FileName & " to Dormeria Global e-Banking.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the update form modally with this form as owner, so the login screen waits until it
    ''' closes.
    ''' </summary>
    Private Sub ButtonUpgradeSystem_Click(sender As Object, e As EventArgs) Handles ButtonUpgradeSystem.Click
        FormUpdate1.ShowDialog(Me)
    End Sub
End Class
