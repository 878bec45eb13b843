''' <summary>
''' Lets the user set the starting identity numbers for the four invoice tables (sell, sell return,
''' buy, buy return) and applies them to the database. The load handler fills the four digit-only
''' text boxes with "1", and Enter moves focus through them to the save button. On save,
''' Save_Id_factor turns the box contents into numbers, marks DB_Info and reseeds each table in one
''' batch over the shared ConectionBank. Then Check_Primary_Sanad may ask for an opening document,
''' and Check_Catalog_Save may trigger the main form's new-catalog action. The form closes after
''' these steps, whether or not they succeed.
''' </summary>
Public Class FormSetstartId

#Region "Variabel Dec"
    ''' <summary>
    ''' Row count written by AreYouEditPrim. Check_Primary_Sanad resets it to 0 before each query,
    ''' so a failed query leaves it at 0.
    ''' </summary>
    Dim ExistsPrim As Integer = 0
#End Region


    Private Sub TxtSell_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtSell.KeyPress

        ' Blocks every non-numeric key first, then lets Backspace and Tab through again. Both keys
        ' fail Char.IsNumber, so without the later checks they would be swallowed.
        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
            e.Handled = False
        End If

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Tab) Then
            e.Handled = False
        End If


    End Sub

    ''' <summary>
    ''' Uses the same numeric-only filter as TxtSell.
    ''' </summary>
    Private Sub TxtBuy_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBuy.KeyPress

        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
            e.Handled = False
        End If

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Tab) Then
            e.Handled = False
        End If
    End Sub

    Private Sub TxtBackSell_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBackSell.KeyPress

        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
            e.Handled = False
        End If

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Tab) Then
            e.Handled = False
        End If

    End Sub


    Private Sub TxtBackBuy_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBackBuy.KeyPress

        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
            e.Handled = False
        End If

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Tab) Then
            e.Handled = False
        End If

    End Sub

    ''' <summary>
    ''' Sets the defaults shown when the form loads. A value of 1 is also what valid() puts in a box
    ''' that has been cleared.
    ''' </summary>
    Private Sub PrimaryValue()
        TxtSell.Text = "1"
        TxtBackSell.Text = "1"
        TxtBuy.Text = "1"
        TxtBackBuy.Text = "1"
    End Sub

    ''' <summary>
    ''' Runs first in Save_Id_factor, so Long.Parse never gets an empty string. Only empty boxes are
    ''' changed, and other text is left as it is.
    ''' </summary>
    Private Sub valid()

        If TxtSell.Text = "" Then
            TxtSell.Text = "1"
        End If

        If TxtBackSell.Text = "" Then
            TxtBackSell.Text = "1"
        End If

        If TxtBuy.Text = "" Then
            TxtBuy.Text = "1"
        End If

        If TxtBackBuy.Text = "" Then
            TxtBackBuy.Text = "1"
        End If
    End Sub

    ''' <summary>
    ''' Maps each Unicode decimal digit to its ASCII form so that Long.Parse accepts it. For
    ''' example, the Persian digits "۱۲" become "12". Other characters are copied unchanged.
    ''' </summary>
    Friend Shared Function ToAsciiDigits(value As String) As String
        Dim sb As New System.Text.StringBuilder()
        For Each c As Char In value
            If Char.IsDigit(c) Then
                sb.Append(CInt(Char.GetNumericValue(c)).ToString())
            Else
                sb.Append(c)
            End If
        Next
        Return sb.ToString()
    End Function

    Private Sub Save_Id_factor()
        Try
            valid()
            Dim Databasename As String = ""
            Dim Cs As String = ConectionBank.ConnectionString.ToString

            ' Takes the second ';'-separated part of the connection string and drops its first 16
            ' characters to get the database name used in the CHECKIDENT table paths. A connection
            ' string with only one part throws here and ends in the catch below.
            Dim s() As String = Cs.Split(";"c)
            Databasename = s(1)
            Databasename = Databasename.Substring(16)

            ' Opens the connection only if it is not already open, so a connection that is already
            ' open is reused and not opened twice.
            If Not ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Open()
            End If

            ' A value too large for Long makes Long.Parse throw. In that case nothing is sent to
            ' the database, and the catch logs the error and closes the connection.
            Dim SellId As Long = Long.Parse(ToAsciiDigits(TxtSell.Text))
            Dim BackSellId As Long = Long.Parse(ToAsciiDigits(TxtBackSell.Text))
            Dim BuyId As Long = Long.Parse(ToAsciiDigits(TxtBuy.Text))
            Dim BackBuyId As Long = Long.Parse(ToAsciiDigits(TxtBackBuy.Text))

            ' Sends one batch: first it sets StateReseed=1 on every DB_Info row, then it reseeds
            ' the identity of each invoice table to the number the user entered.
            Using cm_Update As New SqlClient.SqlCommand("update DB_Info set StateReseed=1;DBCC CHECKIDENT('[" + Databasename + "].[dbo].[ListFactorSell]', RESEED," + SellId.ToString + " );DBCC CHECKIDENT('[" + Databasename + "].[dbo].[ListFactorBackSell]', RESEED," + BackSellId.ToString + " );DBCC CHECKIDENT('[" + Databasename + "].[dbo].[ListFactorBuy]', RESEED," + BuyId.ToString + " );DBCC CHECKIDENT('[" + Databasename + "].[dbo].[ListFactorBackBuy]', RESEED," + BackBuyId.ToString + " )", ConectionBank)
                cm_Update.ExecuteNonQuery()
            End Using

            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        Catch ex As Exception
            ' Logs the message and stack trace, then closes the connection only if it was left
            ' open.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSetStartIdFactorFrom", "SaveIdfactor")
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Each step catches its own errors, so a failed reseed does not stop the later checks.
    ''' Me.Close runs in every case.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            Save_Id_factor()
            Check_Primary_Sanad()
            Check_Catalog_Save()
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSetStartIdFactorFrom", "BtnSave_Click")
        End Try
        Me.Close()
    End Sub

    Private Sub FormSetstartId_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        PrimaryValue()

    End Sub

    ''' <summary>
    ''' Enter moves focus in this order: TxtSell, TxtBackSell, TxtBuy, TxtBackBuy, BtnSave.
    ''' </summary>
    Private Sub TxtSell_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtSell.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtBackSell.Focus()
        End If
    End Sub

    Private Sub TxtBackSell_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtBackSell.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtBuy.Focus()
        End If
    End Sub

    Private Sub TxtBuy_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtBuy.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtBackBuy.Focus()
        End If
    End Sub

    Private Sub TxtBackBuy_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtBackBuy.KeyDown
        If e.KeyCode = Keys.Enter Then
            BtnSave.Focus()
        End If
    End Sub

#Region "Check Primary Insert"
    Private Sub Check_Primary_Sanad()
        Try
            ' The check runs only when Double_State is 1 or hasNewFloatingCoding is set.
            If (Double_State = 1 Or hasNewFloatingCoding = True) Then
                ExistsPrim = 0
                ' If the count query fails, the method returns here without a prompt, because the
                ' count is not known.
                If Not AreYouEditPrim() Then Exit Sub
                ' No matching document rows were found, so the user gets an information message
                ' and then the FrmSodorPrimaryAndEnd dialog, opened modally with its primary
                ' option already selected.
                If ExistsPrim = 0 Then
                    MessageBox.Show("ابتدا سند افتتاحیه را صادر فرمایید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Using Ms = New FrmSodorPrimaryAndEnd
                        Ms.RdBtnPrimary.Checked = True
                        Ms.ShowDialog()
                    End Using
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSetStartIdFactorFrom", "BtnSave_Click")
        End Try
    End Sub

    Private Function AreYouEditPrim() As Boolean
        Try
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If

            ' Counts ListsanadDouble rows with statusonbalancesheet = 0 and a non-null
            ' IdManualSanad. A count of 0 is what causes the prompt in Check_Primary_Sanad.
            Using CmdSearch = New SqlClient.SqlCommand("Select count(IdManualSanad) As ExistsPrim from ListsanadDouble where statusonbalancesheet=0 And IdManualSanad is not null", ConectionBank)
                ExistsPrim = CInt(CmdSearch.ExecuteScalar)
            End Using

            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If

            ' True means only that the query ran. The result is passed back through ExistsPrim.
            Return True

        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSetStartIdFactorFrom", "AreYouEditPrim")
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return False
        End Try
    End Function

    Private Sub Check_Catalog_Save()
        Try
            ' When Catalog_State is set, calls the main form's catalog handler directly, with no
            ' sender and no event arguments.
            If Catalog_State = True Then
                FrmMain.BtnNewCatalog_Activate(Nothing, Nothing)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSetStartIdFactorFrom", "BtnSave_Click")
        End Try
    End Sub
#End Region
End Class
