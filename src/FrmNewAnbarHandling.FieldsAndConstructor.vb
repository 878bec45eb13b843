' Holds the form's shared state (a three-table join query, a data adapter and table, identifier
' and flag fields, date pickers) plus a constructor that builds the designer controls and a
' disposal override.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX

Partial Public Class FrmNewAnbarHandling
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim Dt As New DataTable
    ''' <summary>
    ''' Inner joins drop rows lacking a matching Define_Anbar or Define_Kala record; aliasing both
    ''' Nam columns avoids a name clash.
    ''' </summary>
    Dim str As String = "SELECT  Define_Anbar.nam As Anbar, Define_PrimaryKala.*, Define_Kala.Nam AS NamKala " &
            "FROM Define_Anbar INNER JOIN " &
            "Define_PrimaryKala ON Define_Anbar.ID = Define_PrimaryKala.IdAnbar" &
            " INNER JOIN Define_Kala ON Define_PrimaryKala.IdKala = Define_Kala.Id"
    Dim dta As New SqlClient.SqlDataAdapter
    Public IdSanad As String = ""
    Dim IdFactorEzafat As String = "0"
    Dim IdFactorKsurat As String = "0"
    Dim delRowsFlag As Boolean = False
    Dim Mojodi As Boolean = False
    Public MobileIdSanad As Long = 0

    Public EditMode As Boolean = False
    Dim SaveStateAnbarHandling As Boolean = False

    Friend WithEvents txt_dgv As New System.Windows.Forms.DataGridViewTextBoxEditingControl
    Friend WithEvents oDateTimePicker As New FarsiDate.FarsiDate
    Friend WithEvents oDateTimePicker1 As New FarsiDate.FarsiDate
    Friend WithEvents oDateTimePicker2 As New FarsiDate.FarsiDate

    Dim iSearch As Int32 = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if releasing components throws.
        Try
            ' Components are released only when disposing is True, not on the finalizer path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
