' Stand-in for iTextSharp's XML worker (iTextSharp.tool.xml.XMLWorkerHelper), which the registry
' here does not serve. It hands the page on to the HTML parser of iTextSharp.LGPLv2.Core
' (HtmlWorker) and makes up where that parser differs from what the program's pages need: the
' head (title, style) is not printed, a cell's style background-color is given as bgcolor, and a
' page without content still gets one (blank) paragraph, so that the PDF has a page.
Imports System.IO
Imports System.Text.RegularExpressions
Imports iTextSharp.text
Imports iTextSharp.text.html.simpleparser
Imports iTextSharp.text.pdf

Namespace Global.iTextSharp.tool.xml

    Public Class XMLWorkerHelper

        Public Shared Function GetInstance() As XMLWorkerHelper
            Return New XMLWorkerHelper()
        End Function

        Public Sub ParseXHtml(writer As PdfWriter, doc As Document, reader As TextReader)
            Dim html As String = Regex.Replace(reader.ReadToEnd(), "<head>.*?</head>", "", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
            html = Regex.Replace(html, "style='background-color:([^;']+)", "bgcolor='$1' $&", RegexOptions.IgnoreCase)
            Dim elements = HtmlWorker.ParseToList(New StringReader(html), New StyleSheet())
            If elements.Count = 0 Then elements.Add(New Paragraph(" "))
            For Each element In elements
                doc.Add(element)
            Next
        End Sub

    End Class

End Namespace
