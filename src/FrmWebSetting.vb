' Declares one part of a designer-generated Windows Forms form: its combo boxes, check box, labels
' and text boxes, private string and flag fields, and a public array of rows.
Imports System.Data.SqlClient

Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports BCSApi

Imports System.Drawing.Imaging
Imports SSP1126.PcPos
Imports System.Net.Mail
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmWebSetting
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the partial class bind to these controls' events.
    ''' </summary>
    Friend WithEvents CmbRowType As ComboBox
    Friend WithEvents ChkActive As CheckBox
    Friend WithEvents LblContentType As Label
    Friend WithEvents CmbContentType As ComboBox
    Friend WithEvents LblContentId As Label
    Friend WithEvents TxtContentName As TextBox
    Friend WithEvents TxtContentId As TextBox

    Public EditMode As Boolean
    ''' <summary>
    ''' Dim at class level makes these fields Private, and each String starts as Nothing.
    ''' </summary>
    Dim IdCompany As String
    Dim str As String
    Dim CompanyNam As String
    Dim Ostan As String
    Dim City As String
    Dim LockNumber As String
    Dim OwnerNamAndFamily As String
    Dim Mobile As String
    Dim Tell As String
    Dim Activity As String
    Dim Modules As String
    Dim CountListAccounting As String
    Dim CountListPeriod As String
    Dim CountVisitor As String
    Dim StartDate As String
    Dim Str_CompanyNam As String
    Dim Structure_Edit As Boolean
    Dim ContentType_Selected As Long
    ''' <summary>
    ''' Declared without bounds, so it stays Nothing until an array is assigned.
    ''' </summary>
    Public AllRow() As FrmAppBanner.TmpRow
End Class
