' Part of a Windows form: the constructor builds controls through InitializeComponent, Dispose
' releases them, and each instance keeps strings plus a DataSet and SqlDataAdapter.
Imports FarsiDate
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmFloatingDaftarKol
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if freeing components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'توسعه دهنده فرم ویندوزی به خواستگاه نیاز دارد
    Private components As System.ComponentModel.IContainer

    Dim strpart, strOstan, strCity As String
    '*********************************************************************
    'DataSet
    Dim DsG As New DataSet
    ''' <summary>
    ''' The adapter is created with no command or connection, so one must be set before it can fill
    ''' DsG.
    ''' </summary>
    Dim DtaG As New SqlDataAdapter
End Class
