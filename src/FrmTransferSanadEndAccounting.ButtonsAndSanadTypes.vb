' Fills the transfer grid with a fixed list of document types and declares the form's buttons.
' InitTransferGrid empties DGVTransfer, then calls AddTransferRow once per document type with a
' numeric code, a Persian title and a group label. The buttons are declared WithEvents so that
' Handles clauses can bind their events.
Partial Public Class FrmTransferSanadEndAccounting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public WithEvents fields let code outside the form reach these buttons and let event
    ''' handlers attach through Handles clauses.
    ''' </summary>
    Public WithEvents BtnStoreSync As System.Windows.Forms.Button
    Public WithEvents Btn_ListErorrTransfer As System.Windows.Forms.Button
    Public WithEvents Button3 As System.Windows.Forms.Button
    Public WithEvents BtnCancel As System.Windows.Forms.Button
    Public WithEvents Button6 As System.Windows.Forms.Button
    Public WithEvents Btn_ListDoneTransfer As System.Windows.Forms.Button
    Public WithEvents Button5 As System.Windows.Forms.Button
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Btn_ListError_deletion As System.Windows.Forms.Button
    Public WithEvents BtnDeleteAllSanad As System.Windows.Forms.Button
    Public WithEvents Button2 As System.Windows.Forms.Button

    Private Sub InitTransferGrid()

        ' Clearing first means each call rebuilds the list rather than adding a second copy of
        ' every row.
        DGVTransfer.Rows.Clear()

        '-------------------------------------------------------- اسناد حسابداری
        AddTransferRow(31, "چک", "اول دوره")
        ' The arguments are code, title and group. The codes follow the grouping, not numeric
        ' order: code 31 comes first under its own group, and 0 follows it.
        AddTransferRow(0, "خرید", "فاکتور")
        AddTransferRow(1, "برگشت از خرید", "فاکتور")
        AddTransferRow(3, "فروش", "فاکتور")
        AddTransferRow(4, "برگشت از فروش", "فاکتور")
        AddTransferRow(6, "ضایعات", "فاکتور")
        AddTransferRow(7, "پیش فاکتور فروش", "فاکتور")
        AddTransferRow(8, "خدمات", "فاکتور")
        AddTransferRow(27, "پیش فاکتور خرید", "فاکتور")
        AddTransferRow(28, "پیش ف برگشت از فروش", "فاکتور")
        AddTransferRow(29, "رسید تامین کالا", "فاکتور")
        AddTransferRow(30, "خروجی فاکتور", "فاکتور")
        '-------------------------------------------------------- هزینه ها
        AddTransferRow(9, "هزینه فاکتور خرید", "هزینه ها")
        ' Codes 9 and 10 are the only entries in this group.
        AddTransferRow(10, "سایر هزینه", "هزینه ها")
        '-------------------------------------------------------- دریافت و پرداخت
        AddTransferRow(11, "دریافت از طرف حساب", "دریافت و پرداخت")
        AddTransferRow(12, "پرداخت به طرف حساب", "دریافت و پرداخت")
        '-------------------------------------------------------- امور روزانه
        AddTransferRow(13, "سرمایه", "امور روزانه")
        AddTransferRow(14, "اموال", "امور روزانه")
        AddTransferRow(15, "درامد", "امور روزانه")
        AddTransferRow(16, "صندوق به صندوق", "امور روزانه")
        AddTransferRow(17, "بانک به بانک", "امور روزانه")
        AddTransferRow(18, "صندوق به بانک", "امور روزانه")
        AddTransferRow(19, "بانک به صندوق", "امور روزانه")
        AddTransferRow(20, "اضافات صندوق", "امور روزانه")
        AddTransferRow(21, "کسورات صندوق", "امور روزانه")
        AddTransferRow(22, "اضافات بانک", "امور روزانه")
        AddTransferRow(23, "کسورات بانک", "امور روزانه")
        AddTransferRow(24, "طرف حساب به طرف حساب", "امور روزانه")
        '-------------------------------------------------------- امور مالی
        AddTransferRow(25, "اصلاحیه طرف حساب", "امور مالی")
        ' Each call passes its group text itself, so the heading comments between the blocks have
        ' no effect on the grid.
        AddTransferRow(26, "سند حسابدرای", "امور مالی")

    End Sub

End Class
