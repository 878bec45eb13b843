' Holds the form's shared working state, such as lists, ids, counters and DataSet/adapter pairs,
' and handles building the form through designer initialization and releasing its designer
' components on disposal.
Imports System.Transactions

Partial Public Class FrmFloatingCoding
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim ListRefrenceMoein As New List(Of String)
    Dim ListNameMoein As New List(Of String)
    Dim ManualGroupCode As Int64 = 0
    Dim IdForEdit As Int64 = 0
    Dim autoId As Int64 = 0
    Dim IdForDelete As Int64 = 0
    Private DsG As New DataSet
    Dim DtaG As New SqlClient.SqlDataAdapter
    Dim edt As Integer = 0
    Dim ds_O As New DataSet
    Dim str_O As String = "select * from Define_FloatingGroupName"
    ''' <summary>
    ''' Field initializers run before the constructor body, so DataSource must already hold a usable
    ''' value when the form is created.
    ''' </summary>
    Dim dta_O As New SqlClient.SqlDataAdapter(str_O, DataSource)
    Dim bs_O As New BindingSource
    Dim dv As New DataView
    Dim Ds As New DataSet
    Dim Dta As New SqlClient.SqlDataAdapter
    Dim dv1 As New DataView
    Dim Ds1 As New DataSet
    Dim Dta1 As New SqlClient.SqlDataAdapter
    Dim Startfor As Integer = 0
    Dim CounterFor As Integer = 0
    Dim DgvCounter As Integer = 0
    Dim TafsilNameBeforeEdit As String = ""
    Dim TafsilCodeBeforeEdit As Int64 = 0
    Dim StAutoInfo As Integer = 0
    Dim AutoIdInfo As Int64 = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Designer components are released only on an explicit dispose and only if any were
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
