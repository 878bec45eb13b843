Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Public Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("CYVOVO.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        Public ReadOnly Property _4454_MRT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("4454_MRT", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _89958() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("89958", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _899581() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("899581", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _Error1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_Error1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _Exit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Exit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _Stop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Stop", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Add() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Add", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property AddImgCatalog() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AddImgCatalog", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property AllAccess() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AllAccess", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property AllVersionInfo() As String
            Get
                Return ResourceManager.GetString("AllVersionInfo", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Amval15() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Amval15", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Amvalday() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Amvalday", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Anbar15() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Anbar15", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property android_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("android_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property back_26px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("back_26px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property back_26px1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("back_26px1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property BackBuy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BackBuy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property BackBuy_b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BackBuy_b", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property BackGround() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BackGround", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property BackGround1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BackGround1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property BackGroundCheck() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BackGroundCheck", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property BackUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BackUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property BackupDatabaseByPowerShell() As String
            Get
                Return ResourceManager.GetString("BackupDatabaseByPowerShell", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property BackupDB_ToOneFile() As String
            Get
                Return ResourceManager.GetString("BackupDB_ToOneFile", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property BalanceKala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BalanceKala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Bank() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Bank", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property bank_building_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bank_building_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Bar1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Bar1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property BarCode() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BarCode", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property bed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property bes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bes", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Bfrosh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Bfrosh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property box1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("box1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Box15() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Box15", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Boxbank() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Boxbank", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property BratChk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BratChk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property BRBuy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BRBuy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Buy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Buy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Buy_b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Buy_b", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property BuyAmani() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BuyAmani", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property BuyAmani_b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BuyAmani_b", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Calc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Calc", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Charge15() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Charge15", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ChartAmval() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ChartAmval", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ChartCharge() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ChartCharge", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ChartChk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ChartChk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ChartDaramad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ChartDaramad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ChartFrosh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ChartFrosh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ChartSarmayeh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ChartSarmayeh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property CHECK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CHECK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Check3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Check3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property City215() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("City215", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property communicate_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("communicate_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ControlFactor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ControlFactor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property CreateAlterBasic() As String
            Get
                Return ResourceManager.GetString("CreateAlterBasic", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property CreateAlterPublicV6() As String
            Get
                Return ResourceManager.GetString("CreateAlterPublicV6", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property CreateTableHolding() As String
            Get
                Return ResourceManager.GetString("CreateTableHolding", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property DaftarDay() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DaftarDay", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Damage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Damage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Damage_b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Damage_b", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Daramadday() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Daramadday", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Darsad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Darsad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property DB() As String
            Get
                Return ResourceManager.GetString("DB", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property debtTimeAndMoney1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("debtTimeAndMoney1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property deError() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("deError", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Default_Define_Coding() As String
            Get
                Return ResourceManager.GetString("Default_Define_Coding", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Default_Table_Salary() As String
            Get
                Return ResourceManager.GetString("Default_Table_Salary", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property definitions1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("definitions1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property definitions2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("definitions2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property definitions3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("definitions3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property definitions4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("definitions4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Delafactor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delafactor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property DelayExit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DelayExit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property DelayPeople() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DelayPeople", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property DelaySell() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DelaySell", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Delete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property DeStart() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DeStart", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Diamond15() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Diamond15", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Discount() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Discount", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property EditBank() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EditBank", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property EditBox() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EditBox", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property EditMoein() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EditMoein", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property EndAccounting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EndAccounting", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ExitFactor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ExitFactor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Expand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Expand", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property expand_arrow_26px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("expand_arrow_26px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Factor_Charge() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Factor_Charge", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property factory() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("factory", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property font() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("font", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Formul() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Formul", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property frosh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frosh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property FroshAllUser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FroshAllUser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property FroshAllVisitor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FroshAllVisitor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Froshandeh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Froshandeh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property FroshUser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FroshUser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property FroshVisitor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FroshVisitor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property GetChk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GetChk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property goalfrosh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("goalfrosh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property GPS_Tables() As String
            Get
                Return ResourceManager.GetString("GPS_Tables", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property graph_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graph_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property graph_report_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graph_report_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property GreenLoading() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GreenLoading", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Group15() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Group15", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Help() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Help", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Hight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Hight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property home_26px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("home_26px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property home_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("home_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ic_area() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ic_area", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ic_back() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ic_back", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ic_no_sell2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ic_no_sell2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ic_lordabex() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ic_lordabex", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ic_lordabex1() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ic_lordabex1", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property

        Public ReadOnly Property icon_arrow_left_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon-arrow-left-b-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property icon_arrow_right_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon-arrow-right-b-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property icon_ios7_arrow_back_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon-ios7-arrow-back-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property icon_ios7_arrow_back_241() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon-ios7-arrow-back-241", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property icons8_gear_94() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icons8-gear-94", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Img_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Img_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Index() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Index", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Info_Bed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Info_Bed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Info_Bes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Info_Bes", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Info_GetChk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Info_GetChk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Info_Hight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Info_Hight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Info_Low() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Info_Low", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Info_Message() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Info_Message", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Info_PayChk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Info_PayChk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property InfoChk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("InfoChk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property InfoCrm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("InfoCrm", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Insert_Into_Default_FloatingCoding() As String
            Get
                Return ResourceManager.GetString("Insert_Into_Default_FloatingCoding", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property item_ActiveSMS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ActiveSMS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_AddEdit_VTA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_AddEdit_VTA", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_AllKalaSod() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_AllKalaSod", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_area() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_area", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Check_Ontime() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Check_Ontime", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_customers() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_customers", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_customersGroup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_customersGroup", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_customersGroups() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_customersGroups", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_customersList() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_customersList", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_customersTemp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_customersTemp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Define_Driver() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Define_Driver", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineAmval() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineAmval", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineAnbar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineAnbar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineBank() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineBank", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineBox() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineBox", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineCharge() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineCharge", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineCity() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineCity", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineCostKala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineCostKala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineCostKalaDarsad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineCostKalaDarsad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineDaramad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineDaramad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineDefine_Vahed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineDefine_Vahed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineDirectVTP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineDirectVTP", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineGroup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineGroup", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineGroupP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineGroupP", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineKala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineKala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineKalaDiscount() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineKalaDiscount", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineKalaRate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineKalaRate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineLottery() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineLottery", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineOtherBank() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineOtherBank", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefinePart() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefinePart", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefinePDR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefinePDR", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefinePeople() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefinePeople", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefinePTF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefinePTF", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineRole() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineRole", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineSabadDiscount() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineSabadDiscount", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineSarmayeh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineSarmayeh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineService() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineService", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineUserNotRCode() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineUserNotRCode", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineUserNotRP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineUserNotRP", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineUserRLevelAnbar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineUserRLevelAnbar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineUTA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineUTA", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineUTB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineUTB", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineVisitor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineVisitor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineVisitorNotRGroup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineVisitorNotRGroup", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineVPR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineVPR", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineVTA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineVTA", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineVTA__2_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineVTA__2_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_DefineVTP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_DefineVTP", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Frm_add_sanad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Frm_add_sanad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Frm_Define_AddedValue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Frm_Define_AddedValue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Frm_DefinekalaTTAC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Frm_DefinekalaTTAC", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Frm_DefinePeopleTTAC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Frm_DefinePeopleTTAC", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Frm_GroupKalaPromotion() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Frm_GroupKalaPromotion", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Frm_Mobile_Imei() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Frm_Mobile_Imei", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Frm_MobileNoSell() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Frm_MobileNoSell", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Frm_NoSell_Reason() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Frm_NoSell_Reason", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Frm_People_AddedValue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Frm_People_AddedValue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Frm_Pishbini_Foroush() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Frm_Pishbini_Foroush", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Frm_SanadHesabdary() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Frm_SanadHesabdary", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Frm_SarFasl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Frm_SarFasl", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Frm_SettingTTAC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Frm_SettingTTAC", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmAdd_EditUserRSabad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmAdd_EditUserRSabad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmAlmasExitSanad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmAlmasExitSanad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmAlmasSendFactor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmAlmasSendFactor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmAlmasSetConnection() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmAlmasSetConnection", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmAlmasSync() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmAlmasSync", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmAnbar2AnbarTwo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmAnbar2AnbarTwo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmAnbarHandling() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmAnbarHandling", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmAnbarLevel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmAnbarLevel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmAnbarToAnbar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmAnbarToAnbar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmAppNotificatSetting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmAppNotificatSetting", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmAppUpdate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmAppUpdate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmAttributePeople() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmAttributePeople", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmBackGround() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmBackGround", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmBackUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmBackUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmBalanceKala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmBalanceKala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmBasicInformationTamin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmBasicInformationTamin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmBimehManagement() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmBimehManagement", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmCashCollector() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmCashCollector", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmCatalogMaker() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmCatalogMaker", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmChangeReference() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmChangeReference", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmChart_Amval() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmChart_Amval", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmChart_Charge() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmChart_Charge", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmChart_Daramad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmChart_Daramad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmChart_Sarmayeh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmChart_Sarmayeh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmChartFroshCity() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmChartFroshCity", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmChartFroshOstan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmChartFroshOstan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmChartFroshPart() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmChartFroshPart", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmChartGetChk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmChartGetChk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmChartPayChk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmChartPayChk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmComprehensiveMoein() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmComprehensiveMoein", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmControlCount() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmControlCount", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmControMali() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmControMali", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmConvertpishSanadToTemp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmConvertpishSanadToTemp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmConvertSanad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmConvertSanad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmConvertTemSanadToPermanent() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmConvertTemSanadToPermanent", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmCustomerFestival() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmCustomerFestival", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmCustomerFinancialStatus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmCustomerFinancialStatus", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDaftarDay() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDaftarDay", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDaftarKol() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDaftarKol", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDaftarRozname() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDaftarRozname", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDarsadSarmaye() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDarsadSarmaye", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDashboardUserR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDashboardUserR", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDefine_Role_Branch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDefine_Role_Branch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDefine_SellPowerCraft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDefine_SellPowerCraft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDefine_UserAndBank() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDefine_UserAndBank", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDefineBatchLabel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDefineBatchLabel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDefineCycleVisit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDefineCycleVisit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDefineGoalSabadKala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDefineGoalSabadKala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDefineGroup_P_Anbar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDefineGroup_P_Anbar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDefinePosDevice() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDefinePosDevice", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_frmDefineRoleUser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_frmDefineRoleUser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDefineSabad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDefineSabad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDefineSabadKala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDefineSabadKala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDefineSalaryParameter_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDefineSalaryParameter_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDefineSalaryParameter_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDefineSalaryParameter_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDefineSalaryParameter_3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDefineSalaryParameter_3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDefineSalaryParameter_4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDefineSalaryParameter_4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDefineUserRCharge() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDefineUserRCharge", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDefineUserRCity() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDefineUserRCity", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDefineUserRSabad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDefineUserRSabad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDefineUserRSarmayeh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDefineUserRSarmayeh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDefineUserRVisitor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDefineUserRVisitor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDefineVisitorSharekala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDefineVisitorSharekala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDelayFactor_0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDelayFactor_0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDelayFactor_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDelayFactor_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDelayPeople() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDelayPeople", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDiscount() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDiscount", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmDistributerBank() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmDistributerBank", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmEndAccounting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmEndAccounting", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmExchangeTTAC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmExchangeTTAC", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmExitFactor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmExitFactor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFactor_0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFactor_0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFactor_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFactor_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFactor_10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFactor_10", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFactor_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFactor_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFactor_3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFactor_3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFactor_4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFactor_4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFactor_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFactor_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFactor_7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFactor_7", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFactor_8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFactor_8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFactor_9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFactor_9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFactor_Barcode_0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFactor_Barcode_0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFactor_Barcode_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFactor_Barcode_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFactor_Barcode_10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFactor_Barcode_10", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFactor_Barcode_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFactor_Barcode_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFactor_Barcode_3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFactor_Barcode_3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFactor_Barcode_4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFactor_Barcode_4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFactor_Barcode_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFactor_Barcode_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFactor_Barcode_7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFactor_Barcode_7", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFactor_Barcode_8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFactor_Barcode_8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFactorRowRDiscount() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFactorRowRDiscount", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFarazSetSMSText() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFarazSetSMSText", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFarazSMS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFarazSMS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFarazSMStext() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFarazSMStext", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFloatingCoding() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFloatingCoding", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFloatingGroup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFloatingGroup", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmFroshKhales() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmFroshKhales", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGardeshKala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGardeshKala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGetMoneyMobile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGetMoneyMobile", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGetPay_0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGetPay_0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGetPay_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGetPay_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGetPay_10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGetPay_10", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGetPay_11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGetPay_11", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGetPay_12() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGetPay_12", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGetPay_13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGetPay_13", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGetPay_14() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGetPay_14", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGetPay_15() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGetPay_15", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGetPay_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGetPay_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGetPay_3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGetPay_3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGetPay_4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGetPay_4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGetPay_5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGetPay_5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGetPay_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGetPay_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGetPay_7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGetPay_7", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGetPay_8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGetPay_8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGetPay_9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGetPay_9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGetPayMobile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGetPayMobile", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGoalPorsant() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGoalPorsant", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGoalSabad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGoalSabad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmGoalVisitor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmGoalVisitor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmHightMojodyKala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmHightMojodyKala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmHotSaleTurnover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmHotSaleTurnover", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmIncreaseCreditLimit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmIncreaseCreditLimit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmInfoCompony() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmInfoCompony", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmInfoStateMoney() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmInfoStateMoney", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_frmkalaComment() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_frmkalaComment", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmKalaDiscount() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmKalaDiscount", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmKalaRDiscount() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmKalaRDiscount", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmKavenegar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmKavenegar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmLanguageSetting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmLanguageSetting", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmLastSell() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmLastSell", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmListCostKala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmListCostKala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmListFactor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmListFactor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmListPromotion() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmListPromotion", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmLowMojodyKala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmLowMojodyKala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmManageFrosh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmManageFrosh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmManageKalaPrice() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmManageKalaPrice", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmManageMergeSanad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmManageMergeSanad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmManageSms() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmManageSms", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmMeliPayamak() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmMeliPayamak", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmMeliPayamakSetSMSText() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmMeliPayamakSetSMSText", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmMessageCenter() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmMessageCenter", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmMobileAnbarHandling() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmMobileAnbarHandling", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmMobileExitFactor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmMobileExitFactor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmMoeinRelSubSystem() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmMoeinRelSubSystem", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmMojodyAnbar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmMojodyAnbar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmMojodyBank() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmMojodyBank", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmMojodyBox() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmMojodyBox", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmMojodyKala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmMojodyKala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmMojodyKala_Exp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmMojodyKala_Exp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmMojodyMoneyAnbar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmMojodyMoneyAnbar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmMojodyMoneyAnbarExp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmMojodyMoneyAnbarExp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmMojodyMoneyKala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmMojodyMoneyKala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmMojodyMoneyKalaExp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmMojodyMoneyKalaExp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmMultiComperMoein() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmMultiComperMoein", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmNewDaftarKol() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmNewDaftarKol", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmNewSodKhales() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmNewSodKhales", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmNoSellCycle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmNoSellCycle", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmNotificationCenter() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmNotificationCenter", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmNotSell() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmNotSell", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmPathChk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmPathChk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmPathPeople() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmPathPeople", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmPaySalaries() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmPaySalaries", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmPeoplePerority() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmPeoplePerority", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmPilotTaraz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmPilotTaraz", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmPollSetting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmPollSetting", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmPosheshM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmPosheshM", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmPriceDifference() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmPriceDifference", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmPrimaryKala_TTAC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmPrimaryKala_TTAC", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmPrintChk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmPrintChk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmProfileKala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmProfileKala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmProfileKala_Barcode() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmProfileKala_Barcode", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmProfilePeople() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmProfilePeople", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmRasChk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmRasChk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmReport_Amval() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmReport_Amval", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmReport_Charge() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmReport_Charge", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmReport_Daramad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmReport_Daramad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmReport_LinePorsant() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmReport_LinePorsant", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmReport_Sarmaeh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmReport_Sarmaeh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmReportBratChk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmReportBratChk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmReportDebt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmReportDebt", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmReportExpair() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmReportExpair", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmReportFroshUser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmReportFroshUser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmReportFroshVisitor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmReportFroshVisitor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmReportGetChk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmReportGetChk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmReportHybrid() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmReportHybrid", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmReportInfoExit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmReportInfoExit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmReportNewPeopleVisit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmReportNewPeopleVisit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmReportPayChk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmReportPayChk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmReportPreSell() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmReportPreSell", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmReportReciver() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmReportReciver", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmReportVisitorSharekala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmReportVisitorSharekala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmReportVisitPeople() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmReportVisitPeople", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_frmReviewAccount() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_frmReviewAccount", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmRisk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmRisk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmSabadRDiscount() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmSabadRDiscount", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmSabadRDiscount1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmSabadRDiscount1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmSabadRDiscount3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmSabadRDiscount3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmSabadRowRAward() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmSabadRowRAward", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmSabadRPeople() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmSabadRPeople", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmSabadRVisitor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmSabadRVisitor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmSalaryFlow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmSalaryFlow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmSalaryManagement() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmSalaryManagement", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmSalesRelations() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmSalesRelations", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmSanadOrdering() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmSanadOrdering", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmSaveImageInPathHolding() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmSaveImageInPathHolding", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmSendBackUpSetting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmSendBackUpSetting", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmSerchFollowUpIdHavale() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmSerchFollowUpIdHavale", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmServiceDateReport() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmServiceDateReport", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmSetting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmSetting", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmShippingMethod() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmShippingMethod", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmSodBanki() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmSodBanki", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmSodNKhales() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmSodNKhales", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmSodorPrimaryAndEnd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmSodorPrimaryAndEnd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmSodPart() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmSodPart", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmStockQuota() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmStockQuota", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmStoreAttribute() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmStoreAttribute", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmStoreConfig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmStoreConfig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmStoreCustomer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmStoreCustomer", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmStoreOrder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmStoreOrder", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmStoreProducts() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmStoreProducts", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmSumKalaFactor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmSumKalaFactor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmTaxsystem() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmTaxsystem", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmTraceRate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmTraceRate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmTraceUser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmTraceUser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmTransferData() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmTransferData", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmTransferSanadToTaxPeriod() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmTransferSanadToTaxPeriod", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmTranslateProduction() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmTranslateProduction", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmTraz_dobl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmTraz_dobl", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmTTMSExport() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmTTMSExport", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmTTMSSetting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmTTMSSetting", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmUpdateFe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmUpdateFe", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmUpdateVersion() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmUpdateVersion", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmUserAccount() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmUserAccount", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmUserPass() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmUserPass", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_frmUserRrole() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_frmUserRrole", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmVisitorBank() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmVisitorBank", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmVisitorRBox() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmVisitorRBox", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmWebSetting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmWebSetting", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmWebSetting_4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmWebSetting_4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_FrmLordabexPrivacy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_FrmLordabexPrivacy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_item_Check_Ontime() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_item_Check_Ontime", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Item_RelationListVisitorFrosh_Two() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Item_RelationListVisitorFrosh_Two", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Kala_OneTime() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Kala_OneTime", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Kardex_Anbar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Kardex_Anbar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Kardex_Kala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Kardex_Kala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Kardex_Kala_Exp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Kardex_Kala_Exp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_ListRelationVisit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ListRelationVisit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_location() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_location", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Manage_Chk_Bank() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Manage_Chk_Bank", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Manage_Get_Pay_Chk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Manage_Get_Pay_Chk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_ManageFactor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ManageFactor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_ManageFormulSakht2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ManageFormulSakht2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_ManageResidTamin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ManageResidTamin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_ManageTranslatAnbar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ManageTranslatAnbar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Mobile_ListPeople() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Mobile_ListPeople", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Mobile_ManageFactor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Mobile_ManageFactor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Mobile_ManageFactor_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Mobile_ManageFactor_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Moein_Bank() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Moein_Bank", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Moein_BOX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Moein_BOX", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Moein_KalaPeople() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Moein_KalaPeople", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Moein_People() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Moein_People", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_part() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_part", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_PathVGroupP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_PathVGroupP", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_RelationListUserFrosh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_RelationListUserFrosh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_RelationListUserFrosh_One() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_RelationListUserFrosh_One", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_RelationListUserFrosh_Two() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_RelationListUserFrosh_Two", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_RelationListVisitorFrosh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_RelationListVisitorFrosh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_RelationListVisitorFrosh_One() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_RelationListVisitorFrosh_One", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_RelationListVisitorFrosh_Two() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_RelationListVisitorFrosh_Two", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_RelationuserFrosh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_RelationuserFrosh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_RepairSanad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_RepairSanad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Report_Kala_BarCode() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Report_Kala_BarCode", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_ReportBackBuy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ReportBackBuy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_ReportBackSell() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ReportBackSell", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_ReportBuy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ReportBuy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_ReportBuyKhales() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ReportBuyKhales", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_ReportCompareSell() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ReportCompareSell", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_ReportDamage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ReportDamage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_ReportFroshAllUser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ReportFroshAllUser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_ReportFroshAllVisitor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ReportFroshAllVisitor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_ReportFroshStateUser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ReportFroshStateUser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_ReportSell() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ReportSell", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_ReportSell2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ReportSell2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_ReportService() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ReportService", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_ReportsodKha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ReportsodKha", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_ReportStateAllVisitor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ReportStateAllVisitor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_ReportSumSell() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_ReportSumSell", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Role_Access() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Role_Access", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_SalaryChart() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_SalaryChart", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_SendGlobalSMS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_SendGlobalSMS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_SendToBranch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_SendToBranch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_SeneSMS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_SeneSMS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_SetSMSText() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_SetSMSText", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_SodFactor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_SodFactor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_SodFactor2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_SodFactor2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Traz_Two() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Traz_Two", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Traz2Column() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Traz2Column", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Traz4Column() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Traz4Column", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_TrazOne() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_TrazOne", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_Traztow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_Traztow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_TrazTwo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_TrazTwo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_User_Access() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_User_Access", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_users() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_users", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property item_LordabexStoreMaker() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("item_LordabexStoreMaker", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Kala215() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Kala215", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Kartex() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Kartex", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property KasriFactor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KasriFactor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Lnsetting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Lnsetting", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property LogIn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogIn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Low() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Low", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Low_Hight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Low_Hight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Lsetting() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Lsetting", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property

        Public ReadOnly Property MaliKala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MaliKala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ManageAccess() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ManageAccess", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ManageB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ManageB", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ManageFactor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ManageFactor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property management_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("management_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property managementt_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("managementt_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ManageMobile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ManageMobile", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property manager_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("manager_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ManageSystem() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ManageSystem", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property menu_applications() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_applications", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property menu_customers() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_customers", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property menu_dashboard() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_dashboard", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property menu_definitions() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_definitions", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property menu_financial() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_financial", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property menu_operations() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_operations", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property menu_plugins() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_plugins", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property menu_relations() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_relations", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property menu_reports() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_reports", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property menu_sales() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_sales", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property menu_settings() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_settings", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property menu_warehousing() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_warehousing", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property MessageCenter() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MessageCenter", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Moein() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Moein", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Moein_Bank() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Moein_Bank", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property MoeinBox() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MoeinBox", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property MojodyBank() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MojodyBank", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property MojodyBox() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MojodyBox", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Mojodykala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Mojodykala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property MojodyMoneykala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MojodyMoneykala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property MyPic() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MyPic", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property new_message_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("new_message_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property NewDB() As String
            Get
                Return ResourceManager.GetString("NewDB", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property NextPage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NextPage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property NextPage1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NextPage1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property NextPage11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NextPage11", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property NextPage2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NextPage2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property NextPage3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NextPage3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property NextPage4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NextPage4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Noaccess() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Noaccess", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property NOsell() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NOsell", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property noSellKala() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("noSellKala", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OtherCharge_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OtherCharge ", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property PathPeople() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PathPeople", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property PayChk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PayChk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property People() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("People", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property people_list() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("people list", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property person_growth_32px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("person_growth_32px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Pie() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pie", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property PishSell() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PishSell", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property PishSell_b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PishSell_b", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property PleaseWait1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PleaseWait1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property preload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("preload", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property PreLogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PreLogo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Process() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Process", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property progress() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("progress", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property progress1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("progress1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property PTP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PTP", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property RAmval() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAmval", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property RasChk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RasChk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property RateFactor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RateFactor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property RBuy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RBuy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property RCharge() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RCharge", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property RDamage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RDamage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property RDaramad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RDaramad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Refresh_icon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Refresh-icon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property refresh_yellow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("refresh_yellow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property relations1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("relations1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property relations2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("relations2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property relations3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("relations3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property relations4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("relations4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ReportDiscount() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ReportDiscount", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property RSarmayeh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RSarmayeh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property RService() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RService", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Sarmayeh15() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sarmayeh15", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Sarmayeh151() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sarmayeh151", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Sarmayehday() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sarmayehday", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Save_as_icon1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Save_as_icon1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Sell() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sell", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Sell_b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sell_b", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property SellAmani() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SellAmani", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property SellAmani_b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SellAmani_b", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property SellBack() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SellBack", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property SellBack_b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SellBack_b", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Service15() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Service15", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ServiceFac() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ServiceFac", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property setting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("setting", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property SodBanki() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SodBanki", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property SodFactor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SodFactor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property SodKHales() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SodKHales", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property SodNKHales() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SodNKHales", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Splash() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Splash", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Start1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Start1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property StateChk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StateChk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property StateUser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StateUser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property StateVisitor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StateVisitor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property StoreloadingGif() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StoreloadingGif", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Succed1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Succed1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property SumFactor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SumFactor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property SyncCenter() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("SyncCenter", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property

        Public ReadOnly Property T_Anbar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T_Anbar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property TabloCost() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TabloCost", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property TestD() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TestD", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property tick_ON_30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tick_ON_30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property tick_ON_301() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tick_ON_301", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property TmpImage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TmpImage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property TraceUser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TraceUser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Traz_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Traz_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Traz2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Traz2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Traz4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Traz4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property TrazT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TrazT", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property UserAccess() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("UserAccess", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property UserAccses() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("UserAccses", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Vahed15() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Vahed15", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property VersionInfo() As String
            Get
                Return ResourceManager.GetString("VersionInfo", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property WathsappFileSenderLordabex() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("WathsappFileSenderLordabex", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Public ReadOnly Property WebSetting() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("WebSetting", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Public ReadOnly Property LordabexCatalogMaker() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("LordabexCatalogMaker", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Public ReadOnly Property LordabexStoreMaker() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("LordabexStoreMaker", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
    End Module
End Namespace
