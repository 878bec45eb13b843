' Declares the controls of an order-management window as event-bound fields, frees the form's
' component container when it is disposed, and holds a few per-instance state fields. The
' constructor builds the controls, and until it does every control field is Nothing. Disposal
' frees the container first and then always hands off to the base form.
Imports System.ComponentModel
Imports CYVOVO.BOL.StoreObjectProperties
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmStoreOrder
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form still releases its window handle and child
        ' controls even if freeing the component container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed objects such as
            ' the container are left alone. A Nothing container simply means no components were
            ' registered, so it is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents makes event handlers declared with Handles clauses attach whenever one of these
    ''' fields is assigned, and detach from the old control when the field is reassigned.
    ''' </summary>
    Friend WithEvents GrbAll As System.Windows.Forms.GroupBox
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnConfirmOrder As System.Windows.Forms.Button
    Friend WithEvents BtnShowOrder As System.Windows.Forms.Button
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents LblMonOrder As System.Windows.Forms.Label
    Friend WithEvents TxtMonOrder As System.Windows.Forms.TextBox
    Friend WithEvents GrbStat As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents RdoClearing As System.Windows.Forms.RadioButton
    Friend WithEvents RdoOrderNumber As System.Windows.Forms.RadioButton
    Friend WithEvents RdoPeople As System.Windows.Forms.RadioButton
    Friend WithEvents RdoAll As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkDate As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LblPeople As System.Windows.Forms.Label
    Friend WithEvents LblDiscountOrder As System.Windows.Forms.Label
    Friend WithEvents TxtDiscountOrder As System.Windows.Forms.TextBox
    Friend WithEvents TxtPeople As System.Windows.Forms.TextBox
    Friend WithEvents LblOrderNumber As System.Windows.Forms.Label
    Friend WithEvents TxtOrderNumber As System.Windows.Forms.TextBox
    Friend WithEvents CmbClearing As System.Windows.Forms.ComboBox
    Friend WithEvents LblClearing As System.Windows.Forms.Label
    Friend WithEvents CmbStat As System.Windows.Forms.ComboBox
    Friend WithEvents ChkStat As System.Windows.Forms.CheckBox
    Friend WithEvents TxtIdPeople As System.Windows.Forms.TextBox
    Friend WithEvents BtnConfirmCustomer As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents LblConfirmedCustomer As System.Windows.Forms.Label
    Friend WithEvents LblNewCustomer As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents BtnGetOrders As System.Windows.Forms.Button
    Friend WithEvents BtnSaveCustomer As System.Windows.Forms.Button
    ''' <summary>
    ''' Each of these grid column objects carries a header and a cell template, and shows data only
    ''' after it is added to a grid's column collection.
    ''' </summary>
    Friend WithEvents ClnId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnPeopleName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnCustomerName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClmAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnDiscount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnPaymentMethod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnTell As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnCustomerAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnState1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnCustomerId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnCustomerStat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnPaymentType As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These are private instance fields. Their initializers run for each new form before
    ''' InitializeComponent, so two open order windows never share a list or table.
    ''' </summary>
    Dim OrderList As New List(Of OrderProperties)
    Dim DtCustomerSync As New DataTable
    ''' <summary>
    ''' FirstLoad starts True for every new instance, and PriceUnit below starts False. Nothing in
    ''' these declarations changes either value.
    ''' </summary>
    Dim FirstLoad As Boolean = True
    Dim LastDate1 As String = ""
    Dim LastDate2 As String = ""
    Dim PriceUnit As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run before any code that reads the control fields, because they
    ''' stay Nothing until it assigns them and wires their events.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
