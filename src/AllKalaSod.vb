' A Windows Forms form whose controls are declared here as Friend WithEvents fields, so event
' handlers with Handles clauses can attach to them and other code in the same assembly can read
' them. The constructor runs InitializeComponent first, and each field stays Nothing until
' something assigns it. Dispose releases the components container only on an explicit dispose,
' then always hands over to the base Form. DataLoad is a per-instance flag that starts False
' before the constructor body runs.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AllKalaSod
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that assigning a different control to one of these fields detaches handlers
    ''' from the old control and attaches them to the new one. Reading a field before it is assigned
    ''' gives Nothing, so handlers must not assume a control exists during construction.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSBtnVideo As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' These three radio buttons are declared next to each other, but they only exclude one another
    ''' if they share the same parent container at run time.
    ''' </summary>
    Friend WithEvents RdoVizheh As System.Windows.Forms.RadioButton
    Friend WithEvents RdoMozon As System.Windows.Forms.RadioButton
    Friend WithEvents RdoFifo As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_FactorSod As System.Windows.Forms.Button
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkTime As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTaDate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAzDate As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These fields are typed as FarsiDate.FarsiDate from an external library, so that library must
    ''' be referenced by the project, or the form will not compile.
    ''' </summary>
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' The grid's column order comes from its Columns collection and each column's DisplayIndex,
    ''' not from the order of the Cln_ field declarations below.
    ''' </summary>
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtSumEndMon As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtMonFac As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Txtallmoney As System.Windows.Forms.TextBox
    Friend WithEvents TxtAllSod As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtIdCityFac As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtIdPeople As System.Windows.Forms.Label
    Friend WithEvents ChkSefr As System.Windows.Forms.CheckBox
    Friend WithEvents ChkZyan As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSod As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkUpdateEndFe As System.Windows.Forms.CheckBox
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    ''' <summary>
    ''' Each column field is only a reference for code to reach a column directly. A column appears
    ''' in DGV1 only once it is added to the grid's Columns collection.
    ''' </summary>
    Friend WithEvents Cln_IdFactorSell As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cln_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_KolCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_JozCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Fe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Darsad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DarsadMon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Anbar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cln_Money As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Batch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ShamsiExp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_miladiExp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_EndMon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_SodKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DarsadSodBuy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DarsadSodSell As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdFactor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Back As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdAnbar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Vahed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_FeEffective As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxtIdFac As System.Windows.Forms.TextBox
    Friend WithEvents TxtUser As System.Windows.Forms.TextBox
    Friend WithEvents TxtCity As System.Windows.Forms.TextBox
    Friend WithEvents TxtKala As System.Windows.Forms.TextBox
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtVisitor As System.Windows.Forms.TextBox
    Friend WithEvents TxtReciver As System.Windows.Forms.TextBox
    Friend WithEvents TxtBatch As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdUser As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdCity As System.Windows.Forms.TextBox
    Friend WithEvents TxtExitFactor As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdKala As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdName As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdVisitor As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdReciver As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdBatch As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A ProgressBar clamps nothing for callers: setting Value outside Minimum to Maximum throws,
    ''' so code that updates PR must keep within that range.
    ''' </summary>
    Friend WithEvents PR As System.Windows.Forms.ProgressBar
    Friend WithEvents TxtCounter As System.Windows.Forms.TextBox
    Friend WithEvents TxtAvgSod As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level makes this Private. Its False initialiser runs when the instance is
    ''' constructed, before InitializeComponent, so any handler that fires during control setup
    ''' already sees False.
    ''' </summary>
    Dim DataLoad As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run before any other code touches the control fields; code added
    ''' after it here can rely on the controls it assigns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form is disposed even if disposing the components
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so other managed objects
            ' are left alone. The Nothing check covers a form for which no container was ever
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call releases the window handle and disposes child controls. It runs
            ' exactly once per call, whichever branch above was taken.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
