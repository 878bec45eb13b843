' Declares a designer-generated partial Windows Form whose buttons, check boxes and text boxes are
' held as Friend WithEvents fields, alongside public fields that any caller can read or set.
Imports System.Data.Common
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Math
Imports cyvovo.Services.Automation

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Mobile_setting_IMEI
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind to these controls' events through Handles clauses, and
    ''' Friend opens them to any code in the same assembly.
    ''' </summary>
    Friend WithEvents BtnQR_User As Button
    Friend WithEvents BtnQR_Distributer As Button
    Friend WithEvents ChkForceUpdate As CheckBox
    Friend WithEvents BtnQR_Visitor As Button
    Friend WithEvents TxtOldImei As TextBox
    Friend WithEvents ChkDenyNoPointSell As CheckBox
    Friend WithEvents ChkDenyDocEdit As CheckBox
    Friend WithEvents ChkDenyDocDelete As CheckBox
    Friend WithEvents ChkApplyAnbarRelInTransfer As CheckBox
    Friend WithEvents ChkAlwaysShowMoein As CheckBox
    Friend WithEvents ChkShowLastFactor As CheckBox
    Friend WithEvents ChkAllowSell_ByReturnedcheck As CheckBox
    Friend WithEvents TxtMinOrderAmount As TextBox
    Friend WithEvents ChkMinOrderAmount As CheckBox
    Friend WithEvents ChkCreditVisitor_Wanted_Frosh As CheckBox
    Friend WithEvents ChkShowDeliveredButton As CheckBox
    Friend WithEvents chkControlMaxSellkala As CheckBox
    Friend WithEvents ChkControlMinSellkala As CheckBox
    Friend WithEvents ChkallowWaste As CheckBox
    Friend WithEvents ChkallowReturn As CheckBox
    Friend WithEvents TxtMaxOrderAmount As TextBox
    Friend WithEvents ChkMaxOrderAmount As CheckBox
    Friend WithEvents TxtCheckEXPDateInBacksell As TextBox
    Friend WithEvents chkCheckEXPDateInBacksell As CheckBox
    Friend WithEvents TxtMaxdeliveryday As TextBox
    Friend WithEvents chkMaxdeliveryday As CheckBox
    Friend WithEvents ChkApplyCustomerChequeCredit As CheckBox
    Friend WithEvents ChkKalaConfirmSelectAll As CheckBox
    Friend WithEvents ChkDenyFactorEdit As CheckBox
    Friend WithEvents ChkDenyFactorDelete As CheckBox
    Friend WithEvents ChkPermitConfirm_NewPeople As CheckBox

    ''' <summary>
    ''' Typed Object, so it accepts a value of any type and starts as Nothing.
    ''' </summary>
    Public str_type As Object
    ''' <summary>
    ''' One statement declares all five as String, and each starts as Nothing until assigned.
    ''' </summary>
    Public Act_Type, IdVisitor, IdMoaze, IdUser, IdDriver As String
    ''' <summary>
    ''' A Boolean field defaults to False until something assigns it.
    ''' </summary>
    Public HasGPS As Boolean
    ''' <summary>
    ''' Dim at class level makes this field Private, unlike its Public neighbours.
    ''' </summary>
    Dim GPS_DB_Name As String
    ''' <summary>
    ''' Also starts as False.
    ''' </summary>
    Public UpdImeiInOthTbl As Boolean
End Class
