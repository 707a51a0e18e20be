' Declares the FormOperation window's designer-created controls (a binding source, two grid column
' objects, a panel, a label, two radio buttons, a button and a text box), plus two private fields
' that every part of this partial class can share.
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.Threading
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.tool.xml

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormOperation
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods of this class handle these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents DataTableBindingSource As BindingSource
    Friend WithEvents mdmcheckbox As DataGridViewCheckBoxColumn
    Friend WithEvents mdmfavourite As DataGridViewComboBoxColumn
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label104 As Label
    Friend WithEvents RadioButtonFO_mgeb1 As RadioButton
    Friend WithEvents Button_mgeb As Button
    Friend WithEvents RadioButtonFO_mgeb2 As RadioButton
    Friend WithEvents TextBox_mgeb As TextBox

    ''' <summary>
    ''' A class-level Dim is Private, so only FormOperation's own code can reach this string.
    ''' </summary>
    Dim csvMGEBFVPrint As String

    ''' <summary>
    ''' This holds Nothing until some code assigns a table, so any reader must allow for that.
    ''' </summary>
    Private MDMdt As DataTable

End Class
