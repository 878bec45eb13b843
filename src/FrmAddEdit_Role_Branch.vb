''' <summary>
''' Links a branch ([DEF].[BranchLines]) to roles (Define_Role) in Role_Branch_Mapping, for FrmDefine_Role_Branch.
''' </summary>
Public Class FrmAddEdit_Role_Branch
    Inherits FrmAddEditHeadLinks

    Public Sub New()
        MyBase.New("SELECT Id ,Name AS Nam FROM [DEF].[BranchLines] ORDER BY Name", "SELECT Id ,Name AS Nam FROM Define_Role ORDER BY Name", "[dbo].[Role_Branch_Mapping]", "BranchLineId", "RoleId", "شعبه", "FrmAddEdit_Role_Branch", "نقش", "رابطه شعبه و نقش")
        InitializeComponent()
    End Sub

    Protected Overrides Function FindHead() As Object
        ' The branch comes from the caller: FrmDefine_Role_Branch puts its id in TxtIdBranch (and LBranch) and its name in TxtBranch.
        Return If(IsNumeric(TxtIdBranch.Text), CType(CmbHead.DataSource, DataTable).Select("Id = " & CLng(TxtIdBranch.Text)).FirstOrDefault()?("Id"), Nothing)
    End Function
End Class
