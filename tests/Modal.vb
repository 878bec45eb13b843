' Runs program code that opens modal windows (a report window, a file dialog, a MessageBox): each
' window that opens is given to Seen (which may read it or press one of its buttons) and is then
' closed, so a test never waits on a dialog. The windows seen come back as "Type:Title".
Friend Module Modal
    Friend Function Run(ByVal Action As Action, Optional ByVal Seen As Action(Of Form) = Nothing) As List(Of String)
        Dim Titles As New List(Of String)
        Dim Handled As New HashSet(Of Form)
        Using T As New Timer With {.Interval = 100}
            AddHandler T.Tick,
                Sub()
                    ' Only the top window is taken: a window's own Load may still open a box above it.
                    Dim F As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(W) W.Modal AndAlso W.Visible)
                    If F Is Nothing OrElse Handled.Contains(F) Then Exit Sub
                    Handled.Add(F)
                    Dim Msg = F.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    Titles.Add(F.GetType().Name & ":" & F.Text & If(Msg Is Nothing, "", ":" & CStr(Msg.GetValue(F))))
                    Try
                        If Seen IsNot Nothing Then Seen(F)
                    Finally
                        If F.Visible AndAlso F.DialogResult = DialogResult.None Then F.DialogResult = DialogResult.Cancel
                    End Try
                End Sub
            T.Start()
            Try
                Action()
            Finally
                T.Stop()
                ' A window the program does not dispose would otherwise be finalized after its
                ' owner, which makes Mono's finalizer throw.
                For Each F In Handled
                    F.Dispose()
                Next
            End Try
        End Using
        Return Titles
    End Function

    ' Clicks the button captioned Caption (ignoring the & of its access key) inside Owner.
    Friend Function Press(ByVal Owner As Control, ByVal Caption As String) As Boolean
        For Each C As Control In Owner.Controls
            If TypeOf C Is Button AndAlso C.Text.Replace("&", "") = Caption Then CType(C, Button).PerformClick() : Return True
            If Press(C, Caption) Then Return True
        Next
        Return False
    End Function

    ' What a report viewer shows: each table row as "a|b|c", then each parameter as "Name=Value".
    Friend Function Shown(ByVal Viewer As Control) As List(Of String)
        Dim Lines As New List(Of String)
        For Each Page As TabPage In CType(Viewer.Controls(0), TabControl).TabPages
            For Each Grid As DataGridView In Page.Controls.OfType(Of DataGridView)()
                If TypeOf Grid.DataSource Is DataTable Then
                    For Each R As DataRow In CType(Grid.DataSource, DataTable).Rows
                        Lines.Add(String.Join("|", R.ItemArray))
                    Next
                Else
                    For Each R As DataGridViewRow In Grid.Rows
                        Lines.Add(R.Cells(0).Value & "=" & R.Cells(1).Value)
                    Next
                End If
            Next
        Next
        Return Lines
    End Function

    ' Calls a form's private handler or method as the program's events would.
    Friend Function Invoke(ByVal Target As Object, ByVal Name As String, ParamArray Args() As Object) As Object
        Return Target.GetType().GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(Target, Args)
    End Function

    ' Target's private field Name, to read or set what the program keeps there.
    Friend Function Field(ByVal Target As Object, ByVal Name As String) As Reflection.FieldInfo
        Return Target.GetType().GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
    End Function

    ' The methods GetError's boxes among Seen name ("متد: Name", last in the box), in order.
    Friend Function ErrorMethods(ByVal Seen As IEnumerable(Of String)) As IEnumerable(Of String)
        Return Seen.Where(Function(S) S.StartsWith("MessageBoxForm:خطا:")).Select(Function(S) S.Substring(S.LastIndexOf("متد: ") + 5))
    End Function
End Module
