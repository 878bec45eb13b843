' Holds the form's shared state, including separate datasets, integer flags, the selected item's
' id and name, and a grid adapter, plus a constructor that builds the designer controls and a
' Dispose that releases them.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports Janus.Windows.GridEX
Partial Public Class frmNewReviewAccount
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim DataView As New DataView
    Dim Ds_Kol As New DataSet
    Dim Ds_Moein As New DataSet
    Dim Ds_tafsil As New DataSet
    Dim Ds_ReView As New DataSet
    Dim Ds_GTafsil As New DataSet
    Dim Ds_GMoein As New DataSet
    Dim TypeChange As Integer = 0
    Dim Comfromtafsil As Integer = 0
    Dim Comfrommoein As Integer = 0
    Dim FloatIdTafsil As Long = 0
    Dim NameSelectedIdTafsil As String = ""
    Dim IdSelectedIdTafsil As String = ""
    Dim JumpToTafsil As Integer = 1
    Dim DsG As New DataSet
    Dim DtaG As New SqlDataAdapter

    ''' <summary>
    ''' InitializeComponent must run here so the designer controls exist before any other code
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base Dispose still runs even if releasing the component list
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
