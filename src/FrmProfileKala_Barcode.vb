' Looks up a product by scanned barcode and shows its name, group, unit, DK values, price and
' first catalog image. The price depends on a customer and a cost level, both saved in DB_Info. On
' load, the form fills the cost level combo when UsingKalaCostLevel is set, then restores the
' saved customer and level, and only then sets LoadForm. After that, changing the level or picking
' a customer writes both back to DB_Info. Pressing Enter in the barcode box runs the lookup, and
' focus keeps returning to that box so scans can follow each other.
Imports System.Data.SqlClient
Imports System.IO
Public Class FrmProfileKala_Barcode
    ''' <summary>
    ''' Holds the last decoded picture; ByteToImageCategory replaces it on every image shown.
    ''' </summary>
    Dim ImgKala As Image
    ''' <summary>
    ''' Stays False until Load ends, so SelectedIndexChanged events raised while binding and
    ''' restoring the combo don't write to DB_Info.
    ''' </summary>
    Dim LoadForm As Boolean = False
    Private Sub FrmProfileKala_Barcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must run before GetInfoCustomer, which sets SelectedIndex and needs the items already
        ' bound.
        If UsingKalaCostLevel = True Then
            getCostLevel()
        End If
        GetInfoCustomer()
        TxtBarcodeSearch.Focus()
        LoadForm = True
    End Sub
    Private Sub getCostLevel()
        Try
            Dim DtCostLevel As New DataTable
            Dim DaCostLevel As New SqlDataAdapter("SELECT Define_CostLevel.Id ,Define_CostLevel.Name namLevel FROM  Define_CostLevel order by Id", DataSource)
            DaCostLevel.Fill(DtCostLevel)
            DaCostLevel.Dispose()
            ' With no level rows the combo keeps its designer items and the index-to-column
            ' mapping in CalculateKalaBarcode applies.
            If DtCostLevel.Rows.Count > 0 Then
                CmbLevelCost.Items.Clear()
                CmbLevelCost.DataSource = DtCostLevel
                CmbLevelCost.ValueMember = "Id"
                CmbLevelCost.DisplayMember = "namLevel"
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub GetInfoCustomer()
        Try
            Dim dt As New DataTable
            ' Reads the saved customer id (0 when null), its name through a subquery, and the
            ' saved combo index.
            Dim da As New SqlDataAdapter("select isnull(Idpeople_Inquiry ,0) as Idpeople,(select Isnull(Nam,'') from Define_People where id=Idpeople_Inquiry ) as Name_people,StateCost_Inquiry from DB_Info", DataSource)
            da.Fill(dt)
            da.Dispose()

            ' An empty DB_Info makes Rows(0) throw; the outer Catch swallows it and the fields
            ' keep their designer values.
            If dt.Rows(0)("Idpeople") <> 0 Then
                TxtIdPeople.Text = dt.Rows(0)("Idpeople")
                TxtPeopleName.Text = dt.Rows(0)("Name_people")
            Else
                TxtIdPeople.Text = 0
                TxtPeopleName.Text = ""
            End If
            Try
                ' The saved value is a combo index, not a level Id. A null or out-of-range value
                ' throws, and the form falls back to index 2 (EndCost) when there are more than
                ' two items.
                CmbLevelCost.SelectedIndex = dt.Rows(0)("StateCost_Inquiry")
            Catch ex As Exception
                If CmbLevelCost.Items.Count > 2 Then CmbLevelCost.SelectedIndex = 2
            End Try
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TxtBarcodeSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBarcodeSearch.TextChanged
    End Sub
    Private Sub TxtBarcodeSearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBarcodeSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            If TxtBarcodeSearch.Text <> "" Then
                CalculateKalaBarcode(TxtBarcodeSearch.Text.Trim)
            End If
            TxtBarcodeSearch.Focus()
        End If
    End Sub
    Private Sub CalculateKalaBarcode(ByVal Barcode As String)
        Try
            ' The caller already trims, so an all-space scan arrives empty and clears every field.
            If String.IsNullOrEmpty(Barcode.TrimStart) = True Then
                TxtKalaName.Text = ""
                TxtKalaGroup.Text = ""
                TxtKalaId.Text = ""
                TxtVahed.Text = ""
                TxtKalaJoz.Text = ""
                TxtKalaKol.Text = ""
                TxtEndCost.Text = ""
                TxtBarcode.Text = ""
                PCImage.Image = Nothing
                Exit Sub
            End If
            ' The combo index picks the price column. Indexes 0 to 4 map to CostSmalKala,
            ' CostBigKala, EndCost, CostLevel_4 and CostLevel_5. Any other index, such as -1,
            ' keeps EndCost.
            Dim where = "EndCost"
            If CmbLevelCost.SelectedIndex = 0 Then where = "CostSmalKala"
            If CmbLevelCost.SelectedIndex = 1 Then where = "CostBigKala"
            If CmbLevelCost.SelectedIndex = 2 Then where = "EndCost"
            If CmbLevelCost.SelectedIndex = 3 Then where = "CostLevel_4"
            If CmbLevelCost.SelectedIndex = 4 Then where = "CostLevel_5"
            ' With cost levels on and a level value selected, the price comes from the selected
            ' level's Id in Define_CostLevel, and the column picked above is ignored.
            If UsingKalaCostLevel = True AndAlso CmbLevelCost.SelectedValue IsNot Nothing Then
                where = "isnull(( SELECT TOP 1 Define_KalaCostLevel.costkala " & _
                 "FROM Define_KalaCostLevel " & _
                 "WHERE idkala = Define_Kala.Id " & _
                 "AND Define_KalaCostLevel.IdLevel = " & CmbLevelCost.SelectedValue & " ), 0)"
            Else
                ' The price is read from Define_CostKala for the city of the chosen customer, or 0
                ' when no row matches. Example: index 1 and customer 12 give CostBigKala for the
                ' city of person 12. A non-numeric TxtIdPeople makes CLng throw into the Catch
                ' below.
                where = "isnull(( SELECT TOP 1 " + where + " " & _
                                                   "FROM Define_CostKala " & _
                                                   "INNER JOIN define_people ON define_people.IdCity = Define_CostKala.IdCity " & _
                                                   "WHERE idkala = Define_Kala.Id " & _
                                                   "AND define_people.id = " & CLng(TxtIdPeople.Text.Trim) & " ), 0)"
            End If

            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Dim dr As SqlDataReader
            ' Because of the inner joins, a barcode finds a product only if it has a unit, a first
            ' group and a second group belonging to that first group. TOP 1 keeps a single match
            ' when several rows share the barcode.
            Using CMD As New SqlCommand("SELECT TOP 1 Define_Kala.Id AS Idkala ,Define_Kala.Nam AS namKala ,Define_Kala.DK ,Define_Kala.DK_KOL ,Define_Kala.DK_JOZ" & _
                                        " ,Define_OneGroup.NamOne + N' _ ' + Define_TwoGroup.NamTwo AS GroupKala ,Define_Vahed.Nam AS Vahed" & _
                                        " ,( SELECT TOP 1 CatalogKalaImage.IMAGE " & _
                                        "  FROM CatalogKalaImage " & _
                                        " WHERE CatalogKalaImage.IdKala = Define_Kala.Id " & _
                                        " ) AS ImageKala , " + where + " AS costkala " & _
                                        " FROM Define_Kala " & _
                                        " INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id " & _
                                        " INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id " & _
                                        " AND Define_OneGroup.Id = Define_TwoGroup.IdOne " & _
                                        " INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id" & _
                                        " INNER JOIN Define_MultyBarcod ON Define_MultyBarcod.idkala = Define_Kala.Id " & _
                                        " WHERE Define_MultyBarcod.BarCode = @BarCode ", ConectionBank)
                CMD.Parameters.AddWithValue("@BarCode", Barcode)
                dr = CMD.ExecuteReader
            End Using
            If dr.HasRows = True Then
                dr.Read()
                TxtKalaName.Text = dr("namKala")

                TxtKalaGroup.Text = dr("GroupKala")
                TxtKalaId.Text = dr("Idkala")
                TxtVahed.Text = dr("Vahed")
                ' The DK flag decides whether the DK_JOZ and DK_KOL values are shown at all.
                If dr("DK") = True Then
                    TxtKalaJoz.Text = dr("DK_JOZ")
                    TxtKalaKol.Text = dr("DK_KOL")
                Else
                    TxtKalaJoz.Text = ""
                    TxtKalaKol.Text = ""
                End If
                TxtEndCost.Text = dr("costkala")
                ' Adds thousands separators to prices longer than three characters. For example,
                ' "1250000" becomes "1,250,000", while "950" is left as it is.
                If TxtEndCost.Text.Length > 3 Then
                    Dim PrcValue As String = ""
                    PrcValue = TxtEndCost.Text.Replace(",", "")
                    TxtEndCost.Text = Format(Val(PrcValue), "###,###,###")
                End If
                ' Both checks must pass before decoding. Undecodable bytes make
                ' ByteToImageCategory return Nothing, which clears the picture.
                If dr("ImageKala") Is DBNull.Value = False Then
                    If IsNothing(dr("ImageKala")) = False Then
                        PCImage.Image = ByteToImageCategory(dr("ImageKala"))
                        PCImage.SizeMode = PictureBoxSizeMode.StretchImage
                    Else
                        PCImage.Image = Nothing
                    End If
                Else
                    PCImage.Image = Nothing
                End If
                ' Keeps the scanned code on display and empties the search box for the next scan.
                TxtBarcode.Text = TxtBarcodeSearch.Text.Trim
                TxtBarcodeSearch.Clear()
            Else
                TxtKalaName.Text = ""
                TxtKalaGroup.Text = ""
                TxtKalaId.Text = ""
                TxtVahed.Text = ""
                TxtKalaJoz.Text = ""
                TxtKalaKol.Text = ""
                TxtEndCost.Text = ""
                TxtBarcode.Text = ""
                PCImage.Image = Nothing
            End If
            dr.Close()
        Catch ex As Exception
            ' Closes the shared connection and logs the error with the form and method names.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmProfileKala_Barcode", "CalculateKalaBarcode")
        End Try
    End Sub
    Private Function ByteToImageCategory(ByVal b() As Byte) As Image
        Try
            Using MyMemoryStream As New MemoryStream(b)
                Using Src As Image = Image.FromStream(MyMemoryStream)
                    ' The Bitmap copy is needed because an Image from Image.FromStream depends on
                    ' its stream, and this stream is disposed on return.
                    ImgKala = New Bitmap(Src)
                End Using
                Return ImgKala
            End Using
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    Private Sub TxtPeopleName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPeopleName.KeyPress
        ' Enter is ignored. Any other key opens People_List with that key as the start of its
        ' search text.
        If e.KeyChar = Chr(13) Then Exit Sub
        Dim FrmK As New People_List
        FrmK.TxtSearch.Text = e.KeyChar
        FrmK.BtnNewP.Enabled = True
        FrmK.ShowDialog()
        FrmK.Dispose()
        ' Marks the key handled so it isn't also typed into TxtPeopleName.
        e.Handled = True
        TxtPeopleName.Focus()
        ' Tmp_Namkala and IdKala carry the name and id chosen in the list. An empty name resets
        ' the customer to 0 without saving it.
        If Tmp_Namkala <> "" Then
            TxtPeopleName.Text = Tmp_Namkala
            TxtIdPeople.Text = IdKala
            ' Saves the new customer together with the current level index.
            UpdatePeopleAndCostDefault()
        Else
            TxtPeopleName.Text = ""
            TxtIdPeople.Text = 0
        End If
        TxtBarcodeSearch.Focus()
    End Sub

    Private Sub UpdatePeopleAndCostDefault()
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The update has no WHERE clause, so every DB_Info row gets the values;
            ' GetInfoCustomer reads only the first.
            Using CmdUpdate As New SqlCommand("update DB_Info set Idpeople_Inquiry=@Idpeople_Inquiry  ,StateCost_Inquiry=@StateCost_Inquiry", ConectionBank)
                ' The SqlDbType given to AddWithValue only serves as a first value; the assignment
                ' then replaces it with the customer id as a Long.
                CmdUpdate.Parameters.AddWithValue("@Idpeople_Inquiry", SqlDbType.BigInt).Value = CLng(TxtIdPeople.Text)
                ' Stores the index rather than the level Id, matching how GetInfoCustomer restores
                ' it.
                CmdUpdate.Parameters.AddWithValue("@StateCost_Inquiry", SqlDbType.BigInt).Value = CmbLevelCost.SelectedIndex
                CmdUpdate.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmProfileKala_Barcode", "UpdatePeopleAndCostDefault")
        End Try
    End Sub

    Private Sub CmbLevelCost_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbLevelCost.SelectedIndexChanged
        ' Skips saving during Load, when binding and restoring the index raise this event.
        If LoadForm = True Then
            UpdatePeopleAndCostDefault()
            TxtBarcodeSearch.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Every activation sends focus back to the barcode box for scanning.
    ''' </summary>
    Private Sub FrmProfileKala_Barcode_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        TxtBarcodeSearch.Focus()
    End Sub

    Private Sub FrmProfileKala_Barcode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        TxtBarcodeSearch.Focus()
    End Sub
End Class
