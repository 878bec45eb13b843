''' <summary>The grid editors' text rules shared by the production forms (FrmNewTranslateProduction, FrmNewFormulProduction).</summary>
Module GridEditText
    ''' <summary>
    ''' Assigning Text raises TextChanged again; the second call finds the text already in
    ''' form and changes nothing.
    ''' </summary>
    Friend Sub SetMonText(ByVal Txt As TextBox)
        If Txt.Text.Trim = "" Then Exit Sub
        If Not PublicFunction.CheckDigitWithOutpoint(Txt.Text.Replace(",", "")) Then
            Txt.Text = 0
            Txt.SelectAll()
            Exit Sub
        End If
        If Txt.Text.Length > 3 Then
            Dim Mystr As String = Format(Val(Txt.Text.Replace(",", "")), "###,###,###")
            If Mystr <> Txt.Text Then
                Txt.Text = Mystr
                Txt.SelectionStart = Txt.Text.Length
            End If
        End If
    End Sub

    Friend Sub SetCountText(ByVal Txt As TextBox)
        If Txt.Text.Trim = "" Then Exit Sub
        If Not PublicFunction.CheckDigit(Txt.Text.Replace("/", ".")) OrElse Txt.Text.Contains(",") OrElse Txt.Text.Contains("-") Then
            Txt.Text = 0
            Txt.SelectAll()
        End If
    End Sub
End Module
