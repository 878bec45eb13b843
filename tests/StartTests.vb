Imports System.IO

' The program's start: Main.ll runs LoginForm, whose Load reads the server address that the
' last login saved in Provider.PTH next to the program.
Public Class StartTests
    <Fact>
    Public Sub LoginForm_Load_ShowsTheSavedServerAddress()
        Dim saved As String = Path.GetDirectoryName(GetType(CYVOVO.LoginForm).Assembly.Location) & "\Provider.PTH"
        File.WriteAllText("PROVIDER.PTH", "")
        File.WriteAllText(saved, "localhost;0;0;Admin" & vbCrLf)
        Try
            Using f As New CYVOVO.LoginForm
                f.Show()
                Assert.Equal("localhost", f.TxtAddress.Text)
                Assert.Equal("1.0.0", f.LblVer.Text.Substring(2))
                f.Hide()
            End Using
        Finally
            File.Delete(saved) : File.Delete("PROVIDER.PTH")
        End Try
    End Sub

    ' Started from another folder, the login keeps and shows the address saved beside the program,
    ' also one written without a line break.
    <Fact>
    Public Sub LoginForm_Load_FromAnotherFolderKeepsTheSavedServerAddress()
        Dim saved As String = Path.GetDirectoryName(GetType(CYVOVO.LoginForm).Assembly.Location) & "\Provider.PTH"
        File.WriteAllText(saved, "AccountsServer;0;0;Admin")
        Try
            Using f As New CYVOVO.LoginForm
                f.Show()
                Assert.Equal("AccountsServer", f.TxtAddress.Text)
                f.Hide()
            End Using
            Assert.Equal("AccountsServer;0;0;Admin", File.ReadAllText(saved))
        Finally
            File.Delete(saved)
        End Try
    End Sub

    <Fact>
    Public Sub LoginForm_UserName_RefusesTheCharactersTheLoginStrips()
        Using f As New CYVOVO.LoginForm
            For Each c As Char In "*?؟'|"
                Dim e As New KeyPressEventArgs(c)
                f.GetType().GetMethod("TxtUser_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.TxtUser, e})
                Assert.True(e.Handled, c)
            Next
            Dim ok As New KeyPressEventArgs("a"c)
            f.GetType().GetMethod("TxtUser_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.TxtUser, ok})
            Assert.False(ok.Handled)
        End Using
    End Sub
    <Fact>
    Public Sub AssemblyResolve_ForACulturesResources_KeepsTheProgramOpen()
        ' A message box under fa-IR looks for the framework's Persian resources; that must not close the program.
        Dim handler = GetType(CYVOVO.LoginForm).Assembly.GetType("CYVOVO.Main").GetMethod("MyResolveEventHandler", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        Using f As New Form
            f.Show()
            Dim r = handler.Invoke(Nothing, {Nothing, New ResolveEventArgs("System.Windows.Forms.resources, Version=4.0.0.0, Culture=fa-IR")})
            Application.DoEvents()
            Assert.Null(r)
            Assert.True(f.Visible)
            Assert.Contains(f, Application.OpenForms.Cast(Of Form))
        End Using
    End Sub

    ' The database update reads the applied version first: a failed read (no server here) is passed
    ' on, not taken as version 0, which would run every applied script again.
    <Fact>
    Public Sub UpdateEngine_FailedVersionReadIsNotVersionZero()
        Assert.ThrowsAny(Of Exception)(Function() New CYVOVO.UpdateEngine().GetCurrentVersionAsync().GetAwaiter().GetResult())
    End Sub
End Class
