' Builds part of a Windows Forms form whose constructor creates its controls and whose Dispose
' frees the component container before the base form.
Imports System.Data.SqlClient
Imports System.Math
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmProfileKala
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "KalaProperti"
    Dim ImgKala As Image
    Dim Dk_Kala As Boolean
    Dim LoadForm As Boolean = False

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container can be Nothing, and finalizer-driven calls pass disposing False, so
            ' neither case touches it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed when freeing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
