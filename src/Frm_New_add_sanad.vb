''' <summary>
''' The accounting document form used when the new floating coding is on (hasNewFloatingCoding):
''' Frm_add_sanad with each article's floating accounts, picked in FrmFloatingCodingList among
''' those related to the article's account.
''' </summary>
Public Class Frm_New_add_sanad

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides ReadOnly Property Floating As Boolean
        Get
            Return True
        End Get
    End Property

    Protected Overrides Sub PickFloating(ByVal RowIndex As Integer)
        Dim Ref As Object = DgvItems.Item("Refrence", RowIndex).Value
        If Ref Is Nothing OrElse Ref Is DBNull.Value OrElse Ref.ToString = "" Then
            MessageBox.Show("ابتدا حساب آرتیکل را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        SelectedIdOneGroupFloating = Nothing
        Using F As New FrmFloatingCodingList
            F.TxtRefrence.Text = Ref.ToString
            F.ShowDialog()
        End Using
        If SelectedIdOneGroupFloating IsNot Nothing Then
            SetCells(RowIndex, {"FloatMoeinRef", "FloatMoeinName", "FloatTafsilRef", "FloatTafsilName"},
                     {SelectedIdOneGroupFloating, SelectedNameOneGroupFloating, SelectedIdTwoGroupFloating, SelectedNameTwoGroupFloating})
        End If
    End Sub
End Class
