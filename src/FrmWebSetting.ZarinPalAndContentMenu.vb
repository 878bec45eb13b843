Imports System.Data.SqlClient

Partial Public Class FrmWebSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The ZarinPal id is the merchant id ZarinPal gives on its own site (BtnSave stores it as
    ''' ZarinPalId), so "get" opens that site, as BtnSMSPanel opens the SMS panel.
    ''' </summary>
    Private Sub BtnZarinPalBrowse_Click(sender As Object, e As EventArgs) Handles BtnZarinPalBrowse.Click
        Try
            System.Diagnostics.Process.Start("https://www.zarinpal.com/")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' As the bank, distributor, guest and group boxes: a key other than Enter offers the contents of
    ''' the chosen content type (those GetnameContent names: 2 a special category, 8 a banner place);
    ''' the pick fills TxtContentId, which BtnSave1 stores, and the name box.
    ''' </summary>
    Private Sub TxtContentName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtContentName.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        e.Handled = True
        Dim CmdText As String
        If ContentType_Selected = 2 Then
            CmdText = "select Id, Name from CatalogCategory order by Name"
        ElseIf ContentType_Selected = 8 Then
            CmdText = "select distinct Id = BannerType, Name = N'جایگاه بنر' + ' _ ' + cast(BannerType as nvarchar) from DefineAppBanner order by Id"
        Else
            Exit Sub
        End If
        Try
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter(CmdText, DataSource)
                Da.Fill(Dt)
            End Using
            ContentMenu(Dt).Show(TxtContentName, New Point(0, TxtContentName.Height))
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmWebSetting", "TxtContentName_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' One item per row of Dt (Id, Name); choosing one puts its id and name in the content boxes.
    ''' </summary>
    Private Function ContentMenu(ByVal Dt As DataTable) As ContextMenuStrip
        Dim Mnu As New ContextMenuStrip
        Mnu.RightToLeft = RightToLeft.Yes
        For Each R As DataRow In Dt.Rows
            Dim IdContent As String = R("Id").ToString
            Dim NamContent As String = R("Name").ToString
            Mnu.Items.Add(NamContent, Nothing, Sub()
                                                   TxtContentId.Text = IdContent
                                                   TxtContentName.Text = NamContent
                                               End Sub)
        Next
        Return Mnu
    End Function

End Class
