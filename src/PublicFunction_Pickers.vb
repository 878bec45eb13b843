''' <summary>
''' Flags the forms set around the pickers they open.
''' </summary>
Partial Public Module PublicFunction
    ''' <summary>1 while a form has Kala_List open from its name box (FrmMojodyMoneyKalaExp), else 0.</summary>
    Public AccessToFormKalaList As Integer

    ''' <summary>
    ''' "انتخاب پیشرفته": the multi-pick stock list of a warehouse (Kala_Anbar_List_M with its tick
    ''' column, as DefineLevelCostKala opens it). Returns the ticked stock rows; the shared pick list
    ''' is emptied so the next list starts with nothing ticked.
    ''' </summary>
    Public Function PickAnbarStock(ByVal AnbarId As Long) As KalaSelect()
        Try
            Using Select_Kala As New Kala_Anbar_List_M
                SelectAnbarId = AnbarId
                Select_Kala.ChkAll.Visible = True
                Select_Kala.DGV.Columns("Cln_Select").Visible = True
                Select_Kala.TxtStateShowKala.Text = "0"
                Select_Kala.ShowDialog()
            End Using
            Return AllSelectKala
        Finally
            SelectAnbarId = 0
            Array.Resize(AllSelectKala, 0)
        End Try
    End Function
End Module
