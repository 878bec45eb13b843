Partial Class FrmFloatingDaftarKol
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents CmboListMon As System.Windows.Forms.ComboBox
    Friend WithEvents ChkDate As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDateta As FarsiDate.FarsiDate
    Friend WithEvents ChkTaDate As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDateaz As FarsiDate.FarsiDate
    Friend WithEvents ChkAzDate As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbKol As System.Windows.Forms.ComboBox
    Friend WithEvents CmbMoein As System.Windows.Forms.ComboBox
    Friend WithEvents CmbTafsil As System.Windows.Forms.ComboBox
    Friend WithEvents TxtTafsilId As System.Windows.Forms.TextBox
    Friend WithEvents ChkTafsil As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMoeinCoding As System.Windows.Forms.CheckBox
    Friend WithEvents ChkKolCoding As System.Windows.Forms.CheckBox
    Friend WithEvents ChkGroupCoding As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDouble As System.Windows.Forms.CheckBox
    Friend WithEvents TxtIdmoein As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdTafsil As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdkol As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdGroupDouble As System.Windows.Forms.TextBox
    Friend WithEvents CmbGroup As System.Windows.Forms.ComboBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkFloatingCenter As CheckBox
    Friend WithEvents CmbCenter As ComboBox
End Class
