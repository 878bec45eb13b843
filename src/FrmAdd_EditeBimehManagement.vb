' Windows Forms dialog holding an edit flag, a SQL data adapter with a DataTable, a numeric
' counter and a grid text editing control; construction builds the designer controls and disposal
' releases them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmAdd_EditeBimehManagement
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public and False by default, so callers can set it before showing the form.
    ''' </summary>
    Public Edit As Boolean = False
    Dim ds_User As New DataTable
    Dim dta_User As New SqlClient.SqlDataAdapter
    Dim Temp_listnumber As Long = 0
    Friend WithEvents txt_dgv As New DataGridViewTextBoxEditingControl

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, the base form is still disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
