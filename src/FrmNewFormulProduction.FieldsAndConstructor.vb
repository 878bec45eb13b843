' Keeps the form's working state in private fields and two grid editing controls, builds the
' designer controls on construction, and releases the designer component container on disposal.
Partial Public Class FrmNewFormulProduction
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim dt_FromAnbar As New DataTable
    Dim dt_FromProAnbar As New DataTable
    Dim dt_ToAnbar As New DataTable
    Dim dt_ToProAnbar As New DataTable
    Dim FirstLoad As Integer = 0
    Public EditState As Boolean = False
    Dim str_Mcode As String = ""
    '----------------------------
    Dim txtChangeFlag As Boolean = False
#Region " txt Change Flag "

    ''' <summary>
    ''' Declared WithEvents so Handles clauses elsewhere in the class can attach to this editing
    ''' control's events.
    ''' </summary>
    Friend WithEvents txt_dgv As New System.Windows.Forms.DataGridViewTextBoxEditingControl
    Friend WithEvents txt_dgv2 As New System.Windows.Forms.DataGridViewTextBoxEditingControl

#End Region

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
            ' Runs in Finally so base-form cleanup happens even if disposing the component
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
