''' <summary>
''' Exercises the activity log, error log and user-list screens as a Viewer. Each test seeds two
''' users and gives the role only the permission tokens it needs. It then logs in and drives a panel
''' through its filter and PDF export, checking the browser page and the PDF text. Each export path
''' is queued on Files just before the click that writes it.
''' </summary>
<Collection("UI")>
Public Class LogTests

    ''' <summary>
    ''' Both users share the Viewer role, so this token string decides what either of them may open.
    ''' The returned folder is where the exports are written.
    ''' </summary>
    Private Shared Function StartAs(permission As String) As String
        Dim dir = Fresh("lee", "lee12345", "Viewer", "bob", "bob12345", "Viewer")
        SeedRole("Viewer", permission)
        Return dir
    End Function

    <Fact>
    Public Sub UserActivityLogIsFilteredAndExportedAsPdf()
        OnUI(Sub()
                 Dim dir = StartAs("{CheckBoxUALv}{CheckBoxUALep}{CheckBoxFOv}{CheckBoxFOae}")
                 Login("lee", "lee12345")
                 Press(Main().LabelFO)
                 ' Saving a folder option is what adds the OP-0035 entry that the filter below
                 ' must find.
                 Press(Main().RadioButtonFO_giro2)
                 Press(Main().LabelUAL)
                 Main().TextBoxUALlog.Text = "folder options"
                 Main().ButtonUALfilter.PerformClick()
                 Dim page = PageText(Main().WebBrowserUAL)
                 Assert.Contains("OP-0035 : Folder options of lee successfully saved.", page)
                 ' The filter text must keep OP-0035 and leave out any OP-0033 entry.
                 Assert.DoesNotContain("OP-0033", page)
                 Files.Enqueue(dir & "ual.pdf")
                 Main().ButtonUALpdf.PerformClick()
                 ' The entry is checked in two pieces, so a line break between them in the PDF
                 ' still passes. The absence of font-size shows that no style text was printed.
                 Assert.Contains("OP-0035 : Folder", PdfText(dir & "ual.pdf"))
                 Assert.Contains("options of lee", PdfText(dir & "ual.pdf"))
                 Assert.DoesNotContain("font-size", PdfText(dir & "ual.pdf"))
             End Sub)
    End Sub

    <Fact>
    Public Sub SystemErrorLogListsRefusedLogins()
        OnUI(Sub()
                 StartAs("{CheckBoxSELv}")
                 ' The refused login with a wrong password puts MAIN-0002 in the system error log,
                 ' and lee then logs in to read it.
                 Login("bob", "nope")
                 Login("lee", "lee12345")
                 Press(Main().LabelSEL)
                 Main().ButtonSELfilter.PerformClick()
                 Assert.Contains("MAIN-0002 : Invalid username and/ or password.", PageText(Main().WebBrowserSEL))
                 ' Filter text that matches nothing gives the No Record Found page rather than an
                 ' empty browser.
                 Main().TextBoxSELlog.Text = "no such text"
                 Main().ButtonSELfilter.PerformClick()
                 Assert.Contains("No Record Found.", PageText(Main().WebBrowserSEL))
             End Sub)
    End Sub

    <Fact>
    Public Sub UserListAndAnEmptyLogAreExportedAsPdf()
        OnUI(Sub()
                 Dim dir = StartAs("{CheckBoxASv}{CheckBoxASep}{CheckBoxBRv}{CheckBoxBRep}")
                 Login("lee", "lee12345")
                 Press(Main().LabelAS)
                 Files.Enqueue(dir & "users.pdf")
                 Main().ButtonASpdf.PerformClick()
                 Dim text = PdfText(dir & "users.pdf")
                 Assert.Contains("User Management", text)
                 Assert.Contains("bob", text)
                 Press(Main().LabelBR)
                 Files.Enqueue(dir & "br.pdf")
                 ' The log being exported here has no entries, yet the export still reports
                 ' OP-0001 and writes a one-page PDF.
                 Main().ButtonBRpdf.PerformClick()
                 Assert.StartsWith("OP-0001 : PDF has been successfully saved", Messages.Last())
                 Assert.Equal(1, New iTextSharp.text.pdf.PdfReader(dir & "br.pdf").NumberOfPages)
             End Sub)
    End Sub
End Class
