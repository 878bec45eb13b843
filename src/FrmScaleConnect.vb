Imports System.Data.SqlClient
Imports System.IO.Ports

''' <summary>
''' Settings of the weighing scale on a serial port: the port (SerialPortSetting), a test read through
''' TozinScale, and whether the barcode invoice takes the weight by itself (ScaleSetting.AutoRecivie,
''' read back by FrmFactorBarcodeSetting as ChkAutoRecivie after this closes).
''' </summary>
Public Class FrmScaleConnect
    Dim PortSetting As New SerialPortSetting

    Private Sub FrmScaleConnect_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            CmbPort.Items.AddRange(SerialPort.GetPortNames())
            Dim Dt As New DataTable
            ' ScaleSetting holds one row for the whole program, as FrmFactorBarcodeSetting reads it.
            Using Da As New SqlDataAdapter("Select Top 1 PortName=Isnull(PortName,''),AutoRecivie=Isnull(AutoRecivie,0) From ScaleSetting", ConectionBank)
                Da.Fill(Dt)
            End Using
            If Dt.Rows.Count > 0 Then
                PortSetting.PortName = CStr(Dt.Rows(0).Item("PortName"))
                ChkAutoRecivie.Checked = CBool(Dt.Rows(0).Item("AutoRecivie"))
                If PortSetting.PortName <> "" AndAlso Not CmbPort.Items.Contains(PortSetting.PortName) Then CmbPort.Items.Add(PortSetting.PortName)
                CmbPort.SelectedItem = PortSetting.PortName
            End If
            If CmbPort.SelectedIndex < 0 AndAlso CmbPort.Items.Count > 0 Then CmbPort.SelectedIndex = 0
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "FrmScaleConnect_Load")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the chosen port, asks the scale for one reading and closes the port again.
    ''' </summary>
    Private Sub BtnTest_Click(sender As Object, e As EventArgs) Handles BtnTest.Click
        If CmbPort.SelectedIndex < 0 Then
            MessageBox.Show("پورت ترازو را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim Scale As New TozinScale
        Try
            Me.Cursor = Cursors.WaitCursor
            Scale.Intitialize(CStr(CmbPort.SelectedItem))
            TxtWeight.Text = Scale.Read().Weight.ToString
        Catch ex As Exception
            MessageBox.Show("ارتباط با ترازو برقرار نشد" & vbCrLf & ex.Message, "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Scale.DisposePort()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            PortSetting.PortName = If(CmbPort.SelectedItem Is Nothing, "", CStr(CmbPort.SelectedItem))
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlCommand("Delete From ScaleSetting Insert Into ScaleSetting (PortName,AutoRecivie) Values (@PortName,@AutoRecivie)", ConectionBank)
                Cmd.Parameters.AddWithValue("@PortName", PortSetting.PortName)
                Cmd.Parameters.AddWithValue("@AutoRecivie", ChkAutoRecivie.Checked)
                Cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Me.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
End Class
