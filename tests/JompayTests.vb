<Collection("UI")>
Public Class JompayTests

    Private Shared Function StartJompay() As String
        Dim dir = Fresh("jo", "jo123456", "Biller")
        SeedRole("Biller", "{CheckBoxJDMv}{CheckBoxJDMae}{CheckBoxJDMep}{CheckBoxJFVv}{CheckBoxRv}")
        AcceptTerms("jo", "JomPAY")
        Login("jo", "jo123456")
        Main().ButtonMDJompay.PerformClick()
        Press(Main().LabelJDM)
        Return dir
    End Function

    <Fact>
    Public Sub BatchIsSavedReportedGeneratedAndViewed()
        OnUI(Sub()
                 Dim dir = StartJompay()
                 TypeRow(Main().DataGridViewJDM, "jbc", "4002", "jbn", "POWER", "jamount", "55.10", "jrrn", "ACC123", "jarn", "")
                 Dim batch = Directory.GetFiles(dir & "datajom", "*-jo.dat", SearchOption.AllDirectories).Single()
                 Assert.Equal("ACC123", Records(batch.Substring(dir.Length)).Single()("Recipient Reference No"))

                 Press(Main().LabelR)
                 Main().ButtonRJfilter.PerformClick()
                 Assert.Contains(Path.GetFileName(batch).Replace(".dat", ".mzh"), PageText(Main().WebBrowserR))

                 Press(Main().LabelJDM)
                 Main().TextBoxJDMrrp.Text = "BILLS"
                 Files.Enqueue(dir & "bills.mzh")
                 Main().ButtonJDMgenerate.PerformClick()
                 Assert.StartsWith("OP-0032", Messages.Last())
                 Press(Main().LabelJFV)
                 Files.Enqueue(dir & "bills.mzh")
                 Main().ButtonJFVBrowse.PerformClick()
                 Dim page = PageText(Main().WebBrowserJFV)
                 Assert.Contains("4002", page)
                 Assert.Contains("ACC123", page)
             End Sub)
    End Sub

    <Fact>
    Public Sub GenerationRefusesABillerCodeThatFailsItsCheckDigit()
        OnUI(Sub()
                 StartJompay()
                 Main().TextBoxJDMrrp.Text = "BILLS"
                 TypeRow(Main().DataGridViewJDM, "jbc", "4003", "jamount", "10", "jrrn", "ACC123")
                 Main().ButtonJDMgenerate.PerformClick()
                 Assert.Contains("OP-0021 : Invalid Biller Code.", Messages.Last())
             End Sub)
    End Sub
End Class
