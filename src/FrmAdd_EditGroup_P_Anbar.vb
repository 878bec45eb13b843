''' <summary>
''' Links a people group (Define_Group_P) to warehouses (Define_Anbar) in Define_Group_P_Anbar, for FrmDefineGroup_P_Anbar.
''' </summary>
Public Class FrmAdd_EditGroup_P_Anbar
    Inherits FrmAddEditHeadLinks

    Public Sub New()
        MyBase.New("SELECT Id ,nam AS Nam FROM Define_Group_P ORDER BY nam", "SELECT ID AS Id ,Nam FROM Define_Anbar ORDER BY Nam", "Define_Group_P_Anbar", "IdGroup", "Idanbar", "گروه طرف حساب", "FrmAdd_EditGroup_P_Anbar", "انبار", "رابطه گروه طرف حساب و انبار")
    End Sub
End Class
