Partial Public Class FrmDefineSalaryParameter
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim CurrentIdParameter As Long = 0
    Dim CurrentIdGroup As Long = 0



    'Components-----------------------------------------

    Dim ds As New DataTable
    Dim dv As New DataView
    Dim dsGroup As New DataTable
    Dim dvgroup As New DataView


    Dim dsGroupR As New DataTable
    Dim dvgroupR As New DataView

    Dim dsParameterR As New DataTable
    Dim dvParameterR As New DataView
    Dim dsPersonnelList As New DataTable
    Dim dvPersonnelList As New DataView

    Dim dsPersonnelItem As New DataTable
    Dim dvPersonnelItem As New DataView

    Dim GrpIdInRelation As Long = 0
    Dim GrpNameInRelation As String = ""

    Dim PersonelId As Long = 0
    Dim PersonelName As String = ""

    Dim GroupPersonelId As Long = 0
    Dim GroupPersonelName As String = ""

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer adds no container components, so it is
            ' checked first; when disposing is False, managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still releases its own resources even if disposing
            ' the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub


End Class
