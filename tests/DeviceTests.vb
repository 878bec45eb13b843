Imports ClosedXML.Excel

' Devices and files. FrmTTMSExport cannot be made on Mono (its OleDbConnection field throws
' "OleDb is not implemented"), so the Excel export is taken through FrmAlmasExitSanad.
Public Class DeviceTests
    ' FrmAlmasExitSanad turns the mobile receipts into Almas ids and writes cash rows to sheet
    ' "naghd" and cheque rows to sheet "check" of the workbook named in its save dialog.
    <Fact>
    Public Sub AlmasExitSanad_ExportDTToExcel_SplitsReceiptsBySheet()
        Dim Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "almas" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Dir)
        Dim Culture = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Using F As New CYVOVO.FrmAlmasExitSanad
                For Each C As String In "RowID CashCode AccBankCode Price id FinalDateF AccountCode CenterCode1D RowDesc BillAccNo BillBankName BillBranchName FirstPerson PaymentDesc custcode BillBookNo Typ".Split(" "c)
                    F.DGV.Columns.Add(C, C)
                Next
                Dim Map As New DataTable
                Map.Columns.Add("Type") : Map.Columns.Add("IdZarin") : Map.Columns.Add("IdAlmas")
                Map.Rows.Add("0", "12", "P-700") : Map.Rows.Add("5", "3", "BOX-9")
                F.GetType().GetField("DtSoftwareInterfaces", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(F, Map)
                Dim Cash As New DataTable
                For Each C As String In "IdBox SanadCash IdMobile MobileDate IdNameSanad DiscCash PeopleName AllDiscSanad".Split(" "c)
                    Cash.Columns.Add(C)
                Next
                Cash.Rows.Add("3", "250000", "41", "1403/12/30", "12", "نقد", "علی", "دریافت")
                Dim Chk As New DataTable
                For Each C As String In "SanadChkCash NumChk MobileChkDate IdNameSanad DiscChk Number_N N_Bank Shobeh PeopleName".Split(" "c)
                    Chk.Columns.Add(C)
                Next
                Chk.Rows.Add("900000", "55501", "1404/01/15", "12", "چک", "1234", "ملی", "مرکزی", "علی")
                Modal.Invoke(F, "InsertExiteSanadCash", Cash)
                Modal.Invoke(F, "InsertExiteSanadChek", Chk)
                F.SaveFileD.FileName = IO.Path.Combine(Dir, "almas.xlsx")
                Dim Seen = Modal.Run(Sub() F.ExportDTToExcel(), Sub(W) Modal.Press(W, "Save"))
                Assert.Single(Seen)
                Assert.StartsWith("DialogForm", Seen(0))
            End Using
            Using Wb As New XLWorkbook(IO.Path.Combine(Dir, "almas.xlsx"))
                Dim Naghd = Wb.Worksheet("naghd"), Check = Wb.Worksheet("check"), Variz = Wb.Worksheet("variz")
                Assert.Equal("CashCode", Naghd.Cell(1, 2).GetString())
                Assert.Equal("BillBookNo", Check.Cell(1, 16).GetString())
                Assert.True(Check.Cell(1, 17).IsEmpty())
                Assert.Equal({"BOX-9", "250000", "P-700", "P-700"}, {Naghd.Cell(2, 2).GetString(), Naghd.Cell(2, 4).GetString(), Naghd.Cell(2, 8).GetString(), Naghd.Cell(2, 15).GetString()})
                Assert.Equal({"900000", "55501", "1234", "ملی"}, {Check.Cell(2, 4).GetString(), Check.Cell(2, 5).GetString(), Check.Cell(2, 10).GetString(), Check.Cell(2, 11).GetString()})
                Assert.Equal(2, Naghd.LastRowUsed().RowNumber())
                Assert.Equal(2, Check.LastRowUsed().RowNumber())
                Assert.Equal(1, Variz.LastRowUsed().RowNumber())
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Culture
            IO.Directory.Delete(Dir, True)
        End Try
    End Sub

    ' Card readers: FrmHavalehBank's POS button sends the amount through PosDeviceList. No reader
    ' answers here, so each reader kind's refusal is shown and no trace number or bank is filled;
    ' with no connection set nothing is sent.
    <Fact>
    Public Sub HavalehBank_PosButton_ShowsTheReadersRefusal()
        Using F As New CYVOVO.FrmHavalehBank
            F.txtMon.Text = "250,000"
            Dim Results As New List(Of String)
            For Each Setting In {New With {.Kind = 0, .Media = ""}, New With {.Kind = 0, .Media = "LAN"}, New With {.Kind = 1, .Media = "Network"}}
                CYVOVO.PosType = Setting.Kind : CYVOVO.PosMediaType = Setting.Media : CYVOVO.POSIpAddress = "127.0.0.1"
                Assert.Empty(Modal.Run(Sub() Modal.Invoke(F, "BtnPos_Click", F.BtnPos, EventArgs.Empty)))
                Results.Add(F.TxtPosResult.Text & "|" & F.TxtFollowupId.Text & "|" & F.TxtIdBank.Text)
            Next
            Assert.Equal({"||", "دستگاه کارتخوان پاسخ نداد (127.0.0.1)، تراکنش انجام نشد||", "عملیات با مشکل مواجه شد مجددا تلاش کنید||"}, Results)
        End Using
        CYVOVO.PosType = 0 : CYVOVO.PosMediaType = ""
    End Sub

    ' QR: FrmGenerateQrBarCode_visitor draws the login QR (database, server and a new 20-character
    ' code, with the program's icon in the middle), saves it under the web folder and keeps a 3.5
    ' times enlarged copy without its bottom 20 pixels as the PNG it shows.
    <Fact>
    Public Sub QrVisitor_GenerateQrBarCode_SavesTheEnlargedCode()
        Dim Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "qr" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Dir)
        Dim Old As String = Environment.CurrentDirectory
        Try
            Environment.CurrentDirectory = Dir
            ' The program is started from its folder, where its icon lies.
            IO.File.Copy(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(CYVOVO.LoginForm).Assembly.Location), "CYVOVO.ico"), "CYVOVO.ico")
            Using F As New CYVOVO.FrmGenerateQrBarCode_visitor
                Dim Seen As List(Of String) = Nothing, Ok As Boolean
                Seen = Modal.Run(Sub() Ok = CBool(Modal.Invoke(F, "GenerateQrBarCode", "Db_1403", "127.0.0.1")))
                Assert.Empty(Seen)
                Assert.True(Ok)
                Dim Code As String = CStr(F.GetType().GetField("QRCode", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F))
                Assert.Matches("^[A-Za-z0-9]{20}$", Code)
                Assert.EndsWith("Db_1403\" & Code & ".png", F.PicBoxQr.ImageLocation)
                Using Jpg As Image = Image.FromFile(F.PicBoxQr.ImageLocation.Replace(".png", ".jpg")), Png As Image = Image.FromFile(F.PicBoxQr.ImageLocation)
                    Assert.Equal(New Size(CInt(Jpg.Width * 3.5F), CInt((Jpg.Height - 20) * 3.5F)), Png.Size)
                End Using
            End Using
        Finally
            Environment.CurrentDirectory = Old
            IO.Directory.Delete(Dir, True)
        End Try
    End Sub
End Class
