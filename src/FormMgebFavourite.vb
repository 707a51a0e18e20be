''' <summary>
''' Shows a table of payment fields for one transfer type and saves its first row as a favourite
''' record in a per-user file. loaddata binds the table and hides column 0. ButtonSave shows that
''' column while it works, reformats amounts, asks for confirmation, copies the row's cells into the
''' type's numbered fields, validates them, and then inserts or updates the record found by a built
''' id. The caller sets fileprefix, which picks the type and the file name, and oid, which is
''' compared with the new id to choose update or duplicate check.
''' </summary>
Public Class FormMgebFavourite

    ''' <summary>
    ''' Compared with the id built from the row. If they match, the stored record is updated in
    ''' place. Otherwise the new id is first checked for a duplicate.
    ''' </summary>
    Public oid As String
    Public fileprefix As String ' InHouse, TT, Rentas, Giro

    Sub loaddata(ByVal d As DataTable)
        ' Lets pending window messages run before the grid is rebound.
        Application.DoEvents()
        DataGridView1.DataSource = d
        ' Column 0 stays hidden from the user, and ButtonSave shows it only while saving.
        DataGridView1.Columns(0).Visible = False
        DataGridView1.ScrollBars = ScrollBars.Both
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click

        DataGridView1.Columns(0).Visible = True

        Dim TT As New ObjMgebTT
        Dim InHouse As New ObjMgebInHouse
        Dim Rentas As New ObjMgebRentas
        Dim Giro As New ObjMgebGiro

        Dim dt As DataTable = CType(DataGridView1.DataSource, DataTable)
        Dim errmsg As String = ""

        ' Only the type named by fileprefix is initialised, and the other three objects stay
        ' unused.
        If fileprefix = "TT" Then TT.init() Else If fileprefix = "Rentas" Then Rentas.init() Else If fileprefix = "InHouse" Then InHouse.init() Else If fileprefix = "Giro" Then Giro.init()

        ' ==============
        ' auto formating
        ' ==============
        Dim msg_autocorrect As Boolean = False

        ' Every row's amount in column 4 is rewritten with no leading digit and no grouping, using
        ' 0 decimals for JPY and 2 otherwise. For example, 1234.567 becomes 1234.57 and 0.5
        ' becomes .50.
        For Each row As DataRow In dt.Rows
            Try
                ' The original text is kept so that any change made by formatting can be reported
                ' once after the loop.
                Dim str As String = row(4)
                If row(3).ToString = "JPY" Then
                    row(4) = FormatNumber(row(4), 0, TriState.False, TriState.UseDefault, TriState.False)
                Else
                    row(4) = FormatNumber(row(4), 2, TriState.False, TriState.UseDefault, TriState.False)
                End If
                If str <> row(4) Then
                    msg_autocorrect = True
                End If
            Catch ex As Exception
                ' An amount that can't be converted, such as an empty cell or non-numeric text, is
                ' cleared to DBNull instead of stopping the save.
                row(4) = DBNull.Value
            End Try
        Next

        If msg_autocorrect Then
            MsgBox("Amount has been auto-corrected")
        End If

        ' Answering No saves nothing, but the reformatted amounts stay in the bound table.
        If MsgBox("Confirm to save as Favourite?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            DataGridView1.Columns(0).Visible = False
            Exit Sub
        End If

        enc_special = current_special

        Dim filename As String = root & "system\" & current_username & "_" & fileprefix & "_" & "mgebfavourite.crt"

        Dim d As New Dictionary(Of String, String)

        Dim oids As String = ""

        ' c is the screen column and advances only for fields that are not systemauto. If field 2
        ' is systemauto, field 3 reads column 1.
        Dim c As Integer = 0
        Dim id As String
        ' data validation
        If fileprefix = "TT" Then

            For i As Integer = 1 To TT.maxfieldcount
                If TT.dic.Item(CShort(i)).systemauto = True Then
                    Continue For
                End If
                ' Only the first row is read. ToString turns a DBNull cell into an empty string.
                TT.dic.Item(CShort(i)).value = dt.Rows(0)(c).ToString
                TT.dic.Item(CShort(i)).screencolumn = c
                c = c + 1
            Next

            ' The id joins fields 1, 4, 35 and 32 with no separator, as the stored id does, and is
            ' the key checked for duplicates. Each type picks its own third field: 41 for Rentas,
            ' 34 for InHouse, 35 for Giro.
            id = TT.dic.Item(1).value & TT.dic.Item(4).value & TT.dic.Item(35).value & TT.dic.Item(32).value

            d.Add("id", id)

            ' d holds "id" plus one entry per field, keyed "1" up to maxfieldcount. This includes
            ' systemauto fields with their values from init, and & "" turns Nothing into "".
            For i = 1 To TT.maxfieldcount
                d.Add(i & "", TT.dic.Item(CShort(i)).value & "")
            Next

            ' An empty message means the fields passed. Any other text is shown and the save
            ' stops.
            errmsg = TT.validate()

        ElseIf fileprefix = "Rentas" Then

            For i As Integer = 1 To Rentas.maxfieldcount
                If Rentas.dic.Item(CShort(i)).systemauto = True Then
                    Continue For
                End If
                Rentas.dic.Item(CShort(i)).value = dt.Rows(0)(c).ToString
                Rentas.dic.Item(CShort(i)).screencolumn = c
                c = c + 1
            Next

            id = Rentas.dic.Item(1).value & Rentas.dic.Item(4).value & Rentas.dic.Item(41).value & Rentas.dic.Item(32).value

            d.Add("id", id)

            For i = 1 To Rentas.maxfieldcount
                d.Add(i & "", Rentas.dic.Item(CShort(i)).value & "")
            Next

            errmsg = Rentas.validate()

        ElseIf fileprefix = "InHouse" Then

            For i As Integer = 1 To InHouse.maxfieldcount
                If InHouse.dic.Item(CShort(i)).systemauto = True Then
                    Continue For
                End If
                InHouse.dic.Item(CShort(i)).value = dt.Rows(0)(c).ToString
                InHouse.dic.Item(CShort(i)).screencolumn = c
                c = c + 1
            Next

            id = InHouse.dic.Item(1).value & InHouse.dic.Item(4).value & InHouse.dic.Item(34).value & InHouse.dic.Item(32).value

            d.Add("id", id)

            For i = 1 To InHouse.maxfieldcount
                d.Add(i & "", InHouse.dic.Item(CShort(i)).value & "")
            Next

            errmsg = InHouse.validate()

        ElseIf fileprefix = "Giro" Then

            For i As Integer = 1 To Giro.maxfieldcount
                If Giro.dic.Item(CShort(i)).systemauto = True Then
                    Continue For
                End If
                Giro.dic.Item(CShort(i)).value = dt.Rows(0)(c).ToString
                Giro.dic.Item(CShort(i)).screencolumn = c
                c = c + 1
            Next

            id = Giro.dic.Item(1).value & Giro.dic.Item(4).value & Giro.dic.Item(35).value & Giro.dic.Item(32).value

            d.Add("id", id)

            For i = 1 To Giro.maxfieldcount
                d.Add(i & "", Giro.dic.Item(CShort(i)).value & "")
            Next

            errmsg = Giro.validate()

        End If

        DataGridView1.Columns(0).Visible = False

        If errmsg <> "" Then
            MsgBox(errmsg)
            Exit Sub
        End If

        ' The id is unchanged, so the record is found by oid and updated, or inserted if it is not
        ' yet in the file.
        If oid = id Then
            ' same id
            oids = fw.SeekRecord(filename, "id", oid)
            If String.IsNullOrEmpty(oids) Then
                fw.InsertRecord(filename, d)
            Else
                fw.UpdateRecord(filename, oids, d)
            End If
        Else
            ' The id has changed, and a different record already holding the new id blocks the
            ' save with MF-0027.
            oids = fw.SeekRecord(filename, "id", id)
            If String.IsNullOrEmpty(oids) = False Then
                log = "MF-0027 : Duplicate Favourite Account."
                MsgBox(log)
                logUAL()
                enc_special = ""
                Exit Sub
            Else
                ' seek record with old id, if record found then replace, and update new id
                oids = fw.SeekRecord(filename, "id", oid)
                ' When no record holds the old id, such as for a new favourite, a fresh record is
                ' inserted instead.
                If String.IsNullOrEmpty(oids) Then
                    fw.InsertRecord(filename, d)
                Else
                    fw.UpdateRecord(filename, oids, d)
                End If
            End If
        End If

        enc_special = ""
        log = "MF-0011 : Successfully saved as Favourite."
        MsgBox(log)
        logUAL()
        Me.Close()

    End Sub

End Class
