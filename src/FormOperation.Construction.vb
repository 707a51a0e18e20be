' Sets up the form's per-instance state and title labels, and releases its resources on close:
' fields are created first, then the constructor runs the designer setup, and Dispose frees
' designer components before the base form.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Net.Mime.MediaTypeNames
Imports System.Runtime.CompilerServices
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Pkcs
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Partial Public Class FormOperation
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim PDMformnomove As Boolean = False
    ''' <summary>
    ''' Each form instance gets its own empty list.
    ''' </summary>
    Dim PDMcsv As New List(Of String)
    Private JDMformnomove As Boolean = False
    Dim JDMcsv As New List(Of String)
    Dim _ToolTip As New ToolTip()
    ''' <summary>
    ''' Field initializers run before the constructor body, so these labels already exist when
    ''' InitializeComponent runs.
    ''' </summary>
    Dim LabelTitleRalmelix As Label = FormatTitle("RALMELIX")
    Dim LabelTitleGiro As Label = FormatTitle("GIRO")
    Dim LabelTitleJomPAY As Label = FormatTitle("JomPAY")
    Dim LabelTitleMgeb As Label = FormatTitle("MGeB Payment")
    Dim LabelTitleLog As Label = FormatTitle("Log/Report")
    Dim LabelTitleAdmin As Label = FormatTitle("Admin Setting")

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components can be Nothing, and when disposing is False the managed components are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
