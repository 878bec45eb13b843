' Designer-style partial Windows Forms class that declares the form's controls as fields, creates
' them in the constructor and releases them when the form is disposed. Most inputs sit beside a
' CheckBox, including paired From/To text boxes, FarsiDate pickers, plain combo boxes, checked
' combo boxes and three radio buttons. Three private string fields are kept for the class's own
' code to share.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPilotTaraz
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class attach to these controls' events through Handles
    ''' clauses, and Friend lets other code in the same assembly reach them.
    ''' </summary>
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbSarFasl As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents RBtTaraz8 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtTaraz6 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtTaraz4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtTaSanad As System.Windows.Forms.TextBox
    Friend WithEvents TxtAzSanad As System.Windows.Forms.TextBox
    Friend WithEvents ChkTaSanad As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAzSanad As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMahdodiatsanad As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkDate As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' FarsiDate.FarsiDate comes from an external library rather than System.Windows.Forms, but it
    ''' is declared and wired the same way as the standard controls.
    ''' </summary>
    Friend WithEvents FarsiDateta As FarsiDate.FarsiDate
    Friend WithEvents ChkTaDate As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDateaz As FarsiDate.FarsiDate
    Friend WithEvents ChkAzDate As System.Windows.Forms.CheckBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtId2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtId1 As System.Windows.Forms.TextBox
    Friend WithEvents ChkTaId As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAzId As System.Windows.Forms.CheckBox
    Friend WithEvents ChkId As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ChkTime As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These Janus CheckedComboBox controls sit next to the plain ComboBox fields CmbOstan, CmbCity
    ''' and CmbPart declared below.
    ''' </summary>
    Friend WithEvents ChkComOstan As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Friend WithEvents ChkComCity As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Friend WithEvents ChkComPart As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Friend WithEvents ChkP As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCity As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPart As System.Windows.Forms.CheckBox
    Friend WithEvents CmbPart As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCity As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CmbOstan As System.Windows.Forms.ComboBox
    Friend WithEvents TxtOstan As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtMon2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtMon1 As System.Windows.Forms.TextBox
    Friend WithEvents ChkTaMon As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAzMon As System.Windows.Forms.CheckBox
    Friend WithEvents ChKMon As System.Windows.Forms.CheckBox
    Friend WithEvents CmboListMon As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' A class-level Dim is Private per instance, so these strings start as Nothing until some code
    ''' assigns them.
    ''' </summary>
    Dim strpart As String
    Dim strOstan As String
    Dim strCity As String

    ''' <summary>
    ''' InitializeComponent has to run before anything touches the WithEvents fields, because until
    ''' then they are Nothing and any access throws.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from finalization, so managed objects such as
            ' the container are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base Form cleanup still runs even if disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
