''' <summary>
''' Links a goods basket (Define_Sabad) to the cities (Define_City) it is limited to, in Define_SabadRCity, for FrmDefineSabadRCity.
''' </summary>
Public Class FrmAdd_EditSabadRCity
    Inherits FrmAddEditHeadLinks

    Public Sub New()
        MyBase.New("SELECT IdSabad AS Id ,SabadName AS Nam FROM Define_Sabad ORDER BY SabadName", "SELECT Define_City.Code AS Id ,Define_Ostan.NamO + ' / ' + Define_City.NamCI AS Nam FROM Define_City INNER JOIN Define_Ostan ON Define_Ostan.Code = Define_City.IdOstan ORDER BY Define_Ostan.NamO ,Define_City.NamCI", "Define_SabadRCity", "IdSabad", "Idcity", "سبد کالا", "FrmAdd_EditSabadRCity", "استان / شهرستان", "رابطه سبد کالا و شهرستان")
    End Sub
End Class
