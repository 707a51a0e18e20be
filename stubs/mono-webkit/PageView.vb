' Part of the browser-engine stand-in (see WebBrowser.vb): draws the page plainly inside the
' WebBrowser control, text flowing in lines, tables as grids of cells with their background
' colours, checkboxes and buttons as boxes; a mouse click on one of them clicks its element.
Imports System.Net
Imports System.Text.RegularExpressions
Imports HtmlAgilityPack

Namespace Mono.WebKit

    Friend Class PageView
        Inherits ScrollableControl

        Private ReadOnly browser As Engine
        Private ReadOnly targets As New List(Of KeyValuePair(Of Rectangle, Element))
        ''' <summary>
        ''' All text is drawn in this one 9-point face, plain or bold. Font sizes and families from
        ''' the page, headings included, are ignored, where WebKit applies them.
        ''' </summary>
        Private ReadOnly plain As New Font("Microsoft Sans Serif", 9)
        Private ReadOnly bold As New Font("Microsoft Sans Serif", 9, FontStyle.Bold)
        Private g As Graphics
        Private draw As Boolean
        Private left, right, x, y, lineHeight As Integer

        Public Sub New(browser As Engine)
            Me.browser = browser
            Dock = DockStyle.Fill
            BackColor = Color.White
            AutoScroll = True
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            targets.Clear()
            If browser.Page Is Nothing Then Return
            g = e.Graphics
            g.TranslateTransform(AutoScrollPosition.X, AutoScrollPosition.Y)
            draw = True
            left = 4 : right = ClientSize.Width - 4 : x = left : y = 4 : lineHeight = 0
            Flow(If(browser.Page.Html.SelectSingleNode("//body"), browser.Page.Html), Color.Black, False)
            NewLine()
            AutoScrollMinSize = New Size(0, y + 4)
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            Dim p As New Point(e.X - AutoScrollPosition.X, e.Y - AutoScrollPosition.Y)
            For Each target In targets.ToArray()
                If target.Key.Contains(p) Then target.Value.DoClick() : Exit For
            Next
        End Sub

        Private Sub NewLine()
            If x > left Then y += lineHeight
            x = left : lineHeight = 0
        End Sub

        ''' <summary>Places an item of the given size on the current line, wrapping first if needed.</summary>
        Private Function Place(size As Size) As Rectangle
            If x > left And x + size.Width > right Then NewLine()
            Dim r As New Rectangle(x, y, size.Width, size.Height)
            x += size.Width : lineHeight = Math.Max(lineHeight, size.Height + 2)
            Return r
        End Function

        Private Sub Flow(node As HtmlNode, color As Color, isBold As Boolean)
            For Each child In node.ChildNodes
                ' Script, style, head and title elements are skipped, so no script on the page
                ' runs. Only color and background-color are taken from style attributes, where
                ' WebKit runs scripts and applies full CSS.
                Dim name = child.Name.ToLower
                If child.NodeType = HtmlNodeType.Text Then
                    Dim font = If(isBold, bold, plain)
                    For Each word In WebUtility.HtmlDecode(child.InnerText).Replace(ChrW(160), " ").Split(" "c, vbCr, vbLf, vbTab)
                        If word = "" Then Continue For
                        Dim r = Place(Size.Ceiling(g.MeasureString(word, font)) + New Size(3, 0))
                        If draw Then g.DrawString(word, font, New SolidBrush(color), r.Location)
                    Next
                ElseIf {"script", "style", "head", "title"}.Contains(name) Or child.NodeType <> HtmlNodeType.Element Then
                ElseIf name = "table" Then
                    NewLine()
                    Table(child)
                ElseIf name = "input" Then
                    Input(browser.Page.ElementOf(child))
                Else
                    Dim block = {"br", "div", "p", "tr", "h1", "h2", "h3", "h4", "h5", "h6"}.Contains(name)
                    If block Then NewLine()
                    Flow(child, If(StyleColor(child, "color"), color), isBold Or {"b", "strong", "th"}.Contains(name) Or name.StartsWith("h"))
                    If block Then NewLine()
                End If
            Next
        End Sub

        Private Sub Input(el As Element)
            If el.GetAttribute("type").ToLower = "checkbox" Then
                Dim r = Place(New Size(18, 16))
                r = New Rectangle(r.X + 2, r.Y + 2, 12, 12)
                targets.Add(New KeyValuePair(Of Rectangle, Element)(r, el))
                If Not draw Then Return
                g.FillRectangle(Brushes.White, r)
                g.DrawRectangle(Pens.Black, r)
                If el.GetAttribute("checked") = "True" Then g.DrawString("✓", bold, Brushes.Black, r.X - 1, r.Y - 2)
            Else
                Dim text = el.GetAttribute("value")
                Dim r = Place(Size.Ceiling(g.MeasureString(text, plain)) + New Size(14, 8))
                r.Width -= 4
                targets.Add(New KeyValuePair(Of Rectangle, Element)(r, el))
                If Not draw Then Return
                g.FillRectangle(New SolidBrush(If(StyleColor(el.Html, "background-color"), Color.LightGray)), r)
                g.DrawRectangle(Pens.Gray, r)
                g.DrawString(text, plain, New SolidBrush(If(StyleColor(el.Html, "color"), Color.Black)), r.X + 5, r.Y + 4)
            End If
        End Sub

        ''' <summary>Rows of cells in equal columns (a colspan joins columns); rows as high as their tallest cell.</summary>
        Private Sub Table(table As HtmlNode)
            Dim rows = table.Descendants("tr").Where(Function(tr) tr.Ancestors("table").First() Is table).ToList()
            Dim cells = rows.Select(Function(tr) tr.Elements("td").Concat(tr.Elements("th")).ToList()).ToList()
            Dim columns = Math.Max(1, cells.Select(Function(c) c.Sum(Function(td) Math.Max(1, td.GetAttributeValue("colspan", 1)))).DefaultIfEmpty(1).Max())
            Dim border = table.GetAttributeValue("border", "0") <> "0"
            Dim outerLeft = left, outerRight = right, top = y
            ' Each column gets an equal share of the width whatever its content, where WebKit's
            ' automatic table layout sizes columns by content.
            Dim width = (outerRight - outerLeft) / columns
            For Each row In cells
                Dim height = 0
                For Each pass In {False, True}
                    Dim cellLeft = outerLeft
                    For Each td In row
                        Dim cellWidth = CInt(width * Math.Max(1, td.GetAttributeValue("colspan", 1)))
                        Dim r As New Rectangle(cellLeft, top, cellWidth, height)
                        Dim wasDrawing = draw
                        draw = draw And pass
                        If draw Then
                            Dim back = If(StyleColor(td, "background-color"), StyleColor(td, "bgcolor"))
                            If back.HasValue Then g.FillRectangle(New SolidBrush(back.Value), r)
                            If border Then g.DrawRectangle(Pens.Black, r)
                        End If
                        left = cellLeft + 3 : right = cellLeft + cellWidth - 3 : x = left : y = top + 3 : lineHeight = 0
                        Flow(td, If(StyleColor(td, "color"), Color.Black), td.Name = "th")
                        NewLine()
                        height = Math.Max(height, y + 3 - top)
                        draw = wasDrawing
                        cellLeft += cellWidth
                    Next
                Next
                top += height
            Next
            left = outerLeft : right = outerRight : x = left : y = top : lineHeight = 0
        End Sub

        ''' <summary>A colour given in the node's style (or as its bgcolor attribute); Nothing when none.</summary>
        Private Shared Function StyleColor(node As HtmlNode, name As String) As Color?
            Dim value = node.GetAttributeValue(name, "")
            Dim m = Regex.Match(node.GetAttributeValue("style", ""), "(^|;)\s*" & name & "\s*:\s*([^;]+)")
            If m.Success Then value = m.Groups(2).Value.Trim
            If value = "" Then Return Nothing
            If Regex.IsMatch(value, "^#[0-9a-fA-F]{3}$") Then value = "#" & value(1) & value(1) & value(2) & value(2) & value(3) & value(3)
            Try
                Return ColorTranslator.FromHtml(value)
            Catch ex As System.Exception
                Return Nothing
            End Try
        End Function

    End Class

End Namespace
