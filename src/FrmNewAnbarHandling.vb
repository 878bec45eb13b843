' Declares a Windows Forms form with a sort combo box, its label and a sort-direction combo box,
' plus two Boolean flags and three DataView fields.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Math

Imports System.Runtime.InteropServices
Imports System.ServiceProcess
Imports System.Web.Services.Description

Imports DevComponents.Editors.DateTimeAdv
Imports CrystalDecisions.CrystalReports.Engine


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmNewAnbarHandling
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these controls.
    ''' </summary>
    Friend WithEvents CmbSort As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents CmbSortDirection As ComboBox

    ''' <summary>
    ''' Both flags start False by default.
    ''' </summary>
    Dim KalDup As Boolean
    Dim Fish As Boolean
    ''' <summary>
    ''' These views stay Nothing until assigned.
    ''' </summary>
    Dim dv As DataView
    Dim dv1 As DataView
    Dim dv2 As DataView

End Class
