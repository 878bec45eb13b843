Partial Class FrmProfileKala
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtShortDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtSabadName As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents RdoFifoWMA As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Cln_Ostan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_City As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Cost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_BCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_EndCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Level4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Level5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Level As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_CostKala As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
