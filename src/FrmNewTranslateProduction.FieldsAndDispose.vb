' Holds the form's shared state: four DataTables for the From and To sides, integer and boolean
' flags, and two grid editing controls whose events the form can handle, plus the constructor and
' the disposal of designer components.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports System.Windows.Forms
Imports FarsiLibrary
Imports FarsiLibrary.Win


Imports SharedClass

Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations

Imports ClosedXML.Excel

Partial Public Class FrmNewTranslateProduction
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim dt_FromAnbar As New DataTable
    Dim dt_FromProAnbar As New DataTable
    Dim dt_ToAnbar As New DataTable
    Dim dt_ToProAnbar As New DataTable
    Dim FirstLoad As Integer = 0

    Dim fromFormul As Integer = 0

    Dim txtChangeFlag As Boolean = False

    Friend WithEvents txt_dgv As New System.Windows.Forms.DataGridViewTextBoxEditingControl
    Friend WithEvents txt_dgv2 As New System.Windows.Forms.DataGridViewTextBoxEditingControl

    ''' <summary>
    ''' InitializeComponent must run before any control on the form is touched.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, not from the finalizer, and
            ' components may be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base cleanup still runs if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
