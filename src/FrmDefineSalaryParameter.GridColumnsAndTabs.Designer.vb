Partial Class FrmDefineSalaryParameter
    Inherits System.Windows.Forms.Form


    Friend WithEvents Cln_GroupId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_GroupName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_RGId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_RGName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxtIdSearch As System.Windows.Forms.TextBox
    Friend WithEvents Cln_PersonnelId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_PersonnelName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_GroupIdPersonnel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_GroupNamePersonnel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGVPersonnelItem As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DefaultMon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents TabControl1 As System.Windows.Forms.TabControl
    Public WithEvents TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents TabPage2 As System.Windows.Forms.TabPage


    Public WithEvents TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents BtnInsertDefault As System.Windows.Forms.Button
    Friend WithEvents ChkMainParametr As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtFormula As System.Windows.Forms.TextBox
    Friend WithEvents ChkFormula As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbType As System.Windows.Forms.ComboBox
    Friend WithEvents BtnFormula As System.Windows.Forms.Button
    Friend WithEvents TxtIdParamaterFormula As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodeFormula As System.Windows.Forms.TextBox
    Friend WithEvents chkActiveParametr As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTime As System.Windows.Forms.CheckBox
    Friend WithEvents GrBTime As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Cln_ParameterNameItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DefaultMonItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ExclusiveMoney As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_PID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_GroupIdItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ParameterIdItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_MainParametr2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_SubSystemType2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnPriority As System.Windows.Forms.Button
    Friend WithEvents BtnInsertDefaultgroup As System.Windows.Forms.Button
    Friend WithEvents BtnInsertDefaultRelation As System.Windows.Forms.Button
    Friend WithEvents ChkCovered_Bimeh As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCovered_maliat As System.Windows.Forms.CheckBox
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ParametertName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_SubSystemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Covered_Bimeh As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_Covered_maliat As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_Priority As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdSubSystem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_SubSystemType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_mainParametr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Formula As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_FormulaTxt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_TypeParametr As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
