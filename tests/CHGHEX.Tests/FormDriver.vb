<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the real main form as the program does, with its settings file in a folder of the
''' tests, and hands it the clicks and keys a user gives it.
''' </summary>
Module FormDriver

    ''' <summary>
    ''' XDG_DATA_HOME for the program, so that its INI file lies in the tests' output folder.
    ''' </summary>
    Public ReadOnly SettingsHome As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "settings")

    ''' <summary>
    ''' A shown main form; unless keepSettings, it starts with no settings file.
    ''' </summary>
    Public Function StartForm(Optional keepSettings As Boolean = False) As frmCHGHEX
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", SettingsHome)
        If Not keepSettings AndAlso Directory.Exists(SettingsHome) Then Directory.Delete(SettingsHome, True)
        Dim form As New frmCHGHEX
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Chooses the input code, types the text into its field and presses Enter.
    ''' </summary>
    Public Sub Convert(form As frmCHGHEX, code As RadioButton, field As TextBox, text As String)
        code.PerformClick()
        field.Text = text
        PressKey(form, Keys.Enter)
    End Sub

    Public Sub Click(control As Control)
        Raise(control, "OnClick", EventArgs.Empty)
    End Sub

    Public Sub DoubleClick(control As Control)
        Raise(control, "OnDoubleClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' A key as the form gets it: KeyDown first (KeyPreview is on), then the dialog keys, Enter
    ''' for the AcceptButton and Esc for the CancelButton. Returns whether the form handled the
    ''' key: one it leaves unhandled goes on to the focused control, and Mono's TextBox then copies
    ''' its own selection on Ctrl+C.
    ''' </summary>
    Public Function PressKey(form As Form, key As Keys) As Boolean
        Dim e As New KeyEventArgs(key)
        Raise(form, "OnKeyDown", e)
        If Not e.Handled Then
            Return CBool(GetType(Form).GetMethod("ProcessDialogKey", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form, {key}))
        End If
        Return True
    End Function

    Private Sub Raise(target As Control, method As String, e As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

End Module
