' Converts Japanese text between a plain string and its Shift JIS, JIS, EBCDIC, JEF, UTF-8 and
' Unicode hex forms, one text box per form. Each conversion routine first turns the chosen input
' into a string and then encodes that string into every other form; JIS goes through Shift JIS on
' the way. The radio buttons pick the input format, and selectInputCode records that choice in
' control state: the input box gets TabStop True and a white background, and every other box stays
' pale yellow with TabStop False. clearForm, setFocus, the Enter handlers and cmdVertPaste all
' read that state back, so they depend on selectInputCode having run. Settings and window position
' are read from an INI file in Load and written back in FormClosing.
Option Explicit On

Imports System.Globalization
Imports System.Runtime.InteropServices

Public Class frmCHGHEX

    ''' <summary>
    ''' Background colour for boxes that are not the current input. selectInputCode paints every box
    ''' this colour before whitening the active ones, and cmdVertPaste finds its target by testing
    ''' for White, so these colours carry state as well as appearance.
    ''' </summary>
    Private VERY_LIGHT_YELLOW As Color = Color.FromArgb(255, 255, 192)

    ''' <summary>
    ''' Win32 call that hides the text caret of the window whose handle is passed; the Enter
    ''' handlers below use it so a display-only box shows no blinking cursor.
    ''' </summary>
    Private Declare Function HideCaret Lib "user32.dll" (ByVal hwnd As IntPtr) As Boolean

    ''' <summary>
    ''' When this box is not the current input (selectInputCode has cleared its TabStop), entering
    ''' it hides the caret and moves focus to the status strip, so the box cannot be typed into. The
    ''' same pattern repeats for each data box and for the escape box.
    ''' </summary>
    Private Sub txtString_Enter(sender As Object, e As EventArgs) Handles txtString.Enter
        If txtString.TabStop = False Then
            HideCaret(txtString.Handle)
            StatusStrip1.Focus()
        End If
    End Sub

    Private Sub txtShiftJisData_Enter(sender As Object, e As EventArgs) Handles txtShiftJisData.Enter
        If txtShiftJisData.TabStop = False Then
            HideCaret(txtShiftJisData.Handle)
            StatusStrip1.Focus()
        End If
    End Sub

    Private Sub txtJisData_Enter(sender As Object, e As EventArgs) Handles txtJisData.Enter
        If txtJisData.TabStop = False Then
            HideCaret(txtJisData.Handle)
            StatusStrip1.Focus()
        End If
    End Sub

    Private Sub txtEbcdicData_Enter(sender As Object, e As EventArgs) Handles txtEbcdicData.Enter
        If txtEbcdicData.TabStop = False Then
            HideCaret(txtEbcdicData.Handle)
            StatusStrip1.Focus()
        End If
    End Sub

    Private Sub txtJefData_Enter(sender As Object, e As EventArgs) Handles txtJefData.Enter
        If txtJefData.TabStop = False Then
            HideCaret(txtJefData.Handle)
            StatusStrip1.Focus()
        End If
    End Sub

    Private Sub txtUtf8Data_Enter(sender As Object, e As EventArgs) Handles txtUtf8Data.Enter
        If txtUtf8Data.TabStop = False Then
            HideCaret(txtUtf8Data.Handle)
            StatusStrip1.Focus()
        End If
    End Sub

    Private Sub txtUnicodeData_Enter(sender As Object, e As EventArgs) Handles txtUnicodeData.Enter
        If txtUnicodeData.TabStop = False Then
            HideCaret(txtUnicodeData.Handle)
            StatusStrip1.Focus()
        End If
    End Sub

    Private Sub txtEscape_Enter(sender As Object, e As EventArgs) Handles txtEscape.Enter
        If txtEscape.TabStop = False Then
            HideCaret(txtEscape.Handle)
            StatusStrip1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the data boxes, the vertical boxes redirect focus with no TabStop test.
    ''' selectInputCode sets their TabStop to False and never back to True, so they are filled only
    ''' by conversion or by cmdVertPaste.
    ''' </summary>
    Private Sub txtShiftJisVert_Enter(sender As Object, e As EventArgs) Handles txtShiftJisVert.Enter
        HideCaret(txtShiftJisVert.Handle)
        StatusStrip1.Focus()
    End Sub

    Private Sub txtJisVert_Enter(sender As Object, e As EventArgs) Handles txtJisVert.Enter
        HideCaret(txtJisVert.Handle)
        StatusStrip1.Focus()
    End Sub

    Private Sub txtEbcdicVert_Enter(sender As Object, e As EventArgs) Handles txtEbcdicVert.Enter
        HideCaret(txtEbcdicVert.Handle)
        StatusStrip1.Focus()
    End Sub

    Private Sub txtJefVert_Enter(sender As Object, e As EventArgs) Handles txtJefVert.Enter
        HideCaret(txtJefVert.Handle)
        StatusStrip1.Focus()
    End Sub

    ''' <summary>
    ''' Every format radio button funnels into selectInputCode. Click is raised after an
    ''' auto-checking radio button has become Checked, so selectInputCode sees the new choice.
    ''' </summary>
    Private Sub rbtString_Click(sender As Object, e As EventArgs) Handles rbtString.Click

        selectInputCode()

    End Sub

    Private Sub rbtShiftJis_Click(sender As Object, e As EventArgs) Handles rbtShiftJis.Click

        selectInputCode()

    End Sub

    Private Sub rbtJis_Click(sender As Object, e As EventArgs) Handles rbtJis.Click

        selectInputCode()

    End Sub

    Private Sub rbtEbcdic_Click(sender As Object, e As EventArgs) Handles rbtEbcdic.Click

        selectInputCode()

    End Sub

    Private Sub rbtJef_Click(sender As Object, e As EventArgs) Handles rbtJef.Click

        selectInputCode()

    End Sub

    Private Sub rbtUtf8_Click(sender As Object, e As EventArgs) Handles rbtUtf8.Click

        selectInputCode()

    End Sub

    Private Sub rbtUnicode_Click(sender As Object, e As EventArgs) Handles rbtUnicode.Click

        selectInputCode()

        ' Set after selectInputCode, which leaves the status bar untouched, so this note stays
        ' until the next clearForm or conversion overwrites it.
        sbrStatus.Text = "【注意】Unicodeの変換はエスケープするか1文字分の16進数(0000-10FFFF)のみ可能です。結合文字も変換できません。"

    End Sub

    ''' <summary>
    ''' Each copy-target checkbox resynchronises the master "copy all" box after its own state
    ''' changes.
    ''' </summary>
    Private Sub chkString_Click(sender As Object, e As EventArgs) Handles chkString.Click

        chkCopyAllCheck()

    End Sub

    Private Sub chkShiftjisData_Click(sender As Object, e As EventArgs) Handles chkShiftjisData.Click

        chkCopyAllCheck()

    End Sub

    Private Sub chkShiftjisVert_Click(sender As Object, e As EventArgs) Handles chkShiftjisVert.Click

        chkCopyAllCheck()

    End Sub

    Private Sub chkJisData_Click(sender As Object, e As EventArgs) Handles chkJisData.Click

        chkCopyAllCheck()

    End Sub

    Private Sub chkJisVert_Click(sender As Object, e As EventArgs) Handles chkJisVert.Click

        chkCopyAllCheck()

    End Sub

    Private Sub chkEbcdicData_Click(sender As Object, e As EventArgs) Handles chkEbcdicData.Click

        chkCopyAllCheck()

    End Sub

    Private Sub chkEbcdicVert_Click(sender As Object, e As EventArgs) Handles chkEbcdicVert.Click

        chkCopyAllCheck()

    End Sub

    Private Sub chkJefData_Click(sender As Object, e As EventArgs) Handles chkJefData.Click

        chkCopyAllCheck()

    End Sub

    Private Sub chkJefVert_Click(sender As Object, e As EventArgs) Handles chkJefVert.Click

        chkCopyAllCheck()

    End Sub

    Private Sub chkUtf8Data_Click(sender As Object, e As EventArgs) Handles chkUtf8Data.Click

        chkCopyAllCheck()

    End Sub

    Private Sub chkUnicodeData_Click(sender As Object, e As EventArgs) Handles chkUnicodeData.Click

        chkCopyAllCheck()

    End Sub

    ''' <summary>
    ''' Keeps chkCopyAll consistent with the eleven individual boxes: it is checked when all of them
    ''' are checked and unchecked otherwise. Setting Checked from code does not raise Click, so this
    ''' cannot re-enter chkCopyAll_Click.
    ''' </summary>
    Private Sub chkCopyAllCheck()

        If chkString.Checked = True And chkShiftjisData.Checked = True And chkShiftjisVert.Checked = True And chkJisData.Checked = True And chkJisVert.Checked = True And chkEbcdicData.Checked = True And chkEbcdicVert.Checked = True And chkJefData.Checked = True And chkJefVert.Checked = True And chkUtf8Data.Checked = True And chkUnicodeData.Checked = True Then
            chkCopyAll.Checked = True
        Else
            chkCopyAll.Checked = False
        End If

    End Sub

    Private Sub chkCopyAll_Click(sender As Object, e As EventArgs) Handles chkCopyAll.Click

        ' Pushes the master state onto all eleven boxes. These assignments raise no Click events,
        ' so chkCopyAllCheck is not run once per box.
        If chkCopyAll.Checked = True Then
            chkString.Checked = True
            chkShiftjisData.Checked = True
            chkShiftjisVert.Checked = True
            chkJisData.Checked = True
            chkJisVert.Checked = True
            chkEbcdicData.Checked = True
            chkEbcdicVert.Checked = True
            chkJefData.Checked = True
            chkJefVert.Checked = True
            chkUtf8Data.Checked = True
            chkUnicodeData.Checked = True
        Else
            chkString.Checked = False
            chkShiftjisData.Checked = False
            chkShiftjisVert.Checked = False
            chkJisData.Checked = False
            chkJisVert.Checked = False
            chkEbcdicData.Checked = False
            chkEbcdicVert.Checked = False
            chkJefData.Checked = False
            chkJefVert.Checked = False
            chkUtf8Data.Checked = False
            chkUnicodeData.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Form-level shortcuts: F1 shows the about dialog, Ctrl+C copies the selected fields as one
    ''' block, and Ctrl+P prints the form.
    ''' </summary>
    Private Sub frmCHGHEX_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.F1 ' [F1]キー
                ' ShowDialog blocks until the dialog closes. A form shown modally is not disposed
                ' when it closes, so the explicit Dispose releases it.
                Dim oFrmAbout As New frmAbout
                oFrmAbout.ShowDialog()
                oFrmAbout.Dispose()

            Case Keys.C ' [Ctrl]+[C]
                ' Plain C passes through; only Ctrl+C triggers the multi-field copy, and it is
                ' handled so that the focused text box does not copy its own selection over it.
                If e.Control Then
                    copyProcess()
                    e.Handled = True
                End If

            Case Keys.P ' [Ctrl]+[P] 
                ' Unlike Ctrl+C, e.Handled is not set here, so the key press continues to the
                ' focused control after printing.
                If e.Control Then basPrintForm.PrintForm(Me)

        End Select

    End Sub

    ''' <summary>
    ''' Startup order matters. Position and settings are read first, the conversion tables are
    ''' loaded before anything can convert, the form is cleared, and then it is shown. The input
    ''' radio button is selected last so that selectInputCode can focus a visible box.
    ''' </summary>
    Private Sub frmCHGHEX_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Dim intTop As Integer = 0
        Dim intLeft As Integer = 0
        ' WorkingArea excludes the taskbar, so the clamping below keeps the restored window clear
        ' of it.
        Dim rectScreen As Rectangle = Screen.PrimaryScreen.WorkingArea
        Dim st_top As String
        Dim st_left As String

        '画面の表示位置
        st_top = PrivateProfileString.GetIni(Me.ProductName, "Top", String.Empty, Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        ' The INI file sits one folder above LocalUserAppDataPath, which is the per-version data
        ' folder, so every build reads and writes the same settings file.
        st_left = PrivateProfileString.GetIni(Me.ProductName, "Left", String.Empty, Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        ' Both coordinates must be numeric. If either is missing or not a number, both stay 0 and
        ' the restore below is skipped.
        If IsNumeric(st_top) And IsNumeric(st_left) Then
            intTop = CInt(st_top)
            intLeft = CInt(st_left)
        End If
        '画面座標の範囲保証
        If intTop > 0 And intLeft > 0 Then
            ' A stored Top or Left of zero or less skips the restore entirely, leaving the
            ' designer position. For example, Top=100 with Left=0 is ignored as a pair.
            Me.Top = intTop
            Me.Left = intLeft
            ' Clamps the window into the working area. Example: with an area top of 0 and height
            ' 1040, a 600-pixel-high form saved at Top=700 ends at 1300 > 1040, so Top becomes
            ' 1040-600=440.
            If Me.Top < rectScreen.Top Then
                Me.Top = rectScreen.Top
            ElseIf rectScreen.Top + rectScreen.Height < Me.Top + Me.Height Then
                Me.Top = rectScreen.Top + rectScreen.Height - Me.Height
            End If
            If Me.Left < rectScreen.Left Then
                Me.Left = rectScreen.Left
            ElseIf rectScreen.Left + rectScreen.Width < Me.Left + Me.Width Then
                Me.Left = rectScreen.Left + rectScreen.Width - Me.Width
            End If
        End If

        '初期表示準備

        'エスケープ
        txtEscape.Text = PrivateProfileString.GetIni(Me.ProductName, "Escape", String.Empty, Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")

        '初期設定を確認してコピー項目をチェック
        If PrivateProfileString.GetIni(Me.ProductName, "CopyString", String.Empty, Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini") = "1" Then
            ' Only the exact value "1" checks a box. A missing key, "0" or anything else leaves
            ' the designer default, so these lines can only turn boxes on.
            chkString.Checked = True
        End If
        If PrivateProfileString.GetIni(Me.ProductName, "CopyShiftJisVert", String.Empty, Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini") = "1" Then
            chkShiftjisVert.Checked = True
        End If
        If PrivateProfileString.GetIni(Me.ProductName, "CopyShiftJisData", String.Empty, Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini") = "1" Then
            chkShiftjisData.Checked = True
        End If
        If PrivateProfileString.GetIni(Me.ProductName, "CopyJisVert", String.Empty, Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini") = "1" Then
            chkJisVert.Checked = True
        End If
        If PrivateProfileString.GetIni(Me.ProductName, "CopyJisData", String.Empty, Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini") = "1" Then
            chkJisData.Checked = True
        End If
        If PrivateProfileString.GetIni(Me.ProductName, "CopyEbcdicVert", String.Empty, Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini") = "1" Then
            chkEbcdicVert.Checked = True
        End If
        If PrivateProfileString.GetIni(Me.ProductName, "CopyEbcdicData", String.Empty, Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini") = "1" Then
            chkEbcdicData.Checked = True
        End If
        If PrivateProfileString.GetIni(Me.ProductName, "CopyJefVert", String.Empty, Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini") = "1" Then
            chkJefVert.Checked = True
        End If
        If PrivateProfileString.GetIni(Me.ProductName, "CopyJefData", String.Empty, Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini") = "1" Then
            chkJefData.Checked = True
        End If
        If PrivateProfileString.GetIni(Me.ProductName, "CopyUtf8Data", String.Empty, Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini") = "1" Then
            chkUtf8Data.Checked = True
        End If
        If PrivateProfileString.GetIni(Me.ProductName, "CopyUnicodeData", String.Empty, Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini") = "1" Then
            chkUnicodeData.Checked = True
        End If

        'ASCII→Unicode
        If PrivateProfileString.GetIni(Me.ProductName, "ChangeASCII", String.Empty, Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini") = "1" Then
            chkChangeASCII.Checked = True
        End If

        ' Loading the checkboxes by assignment raised no Click events, so the master box is
        ' synchronised explicitly once they are all set.
        Call chkCopyAllCheck()

        ' Code pages 932 and 50220 come from System.Text.Encoding.CodePages: Mono's own encoder
        ' throws on a text that begins with a character outside the BMP.
        System.Text.Encoding.RegisterProvider(System.Text.CodePagesEncodingProvider.Instance)

        'テーブルをリソースからメモリに読み込み
        EBCDIC_DBCS_TABLE = My.Resources.PSYS1IBM
        ' The tables are module-level state shared with the conversion routines. The text
        ' resources are split at CRLF into one entry per line, and they must be in place before
        ' any conversion runs.
        EBCDIC_SBCS_TABLE = Split(My.Resources.BYTECODE, vbCrLf)
        JEF_DBCS_TABLE = Split(My.Resources.JEF2SJIS, vbCrLf)

        '初期処理
        Call clearForm(True)

        ' Shown before the radio button is set, because Focus has no effect on a control that is
        ' not yet visible.
        Show()

        '入力コード
        Select Case PrivateProfileString.GetIni(Me.ProductName, "InputCode", String.Empty, Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
            ' The codes mirror the ones FormClosing writes. "1", an empty value or any unknown
            ' value falls through to plain-string input.
            Case "2"
                rbtShiftJis.Checked = True
            Case "3"
                rbtJis.Checked = True
            Case "4"
                rbtEbcdic.Checked = True
            Case "5"
                rbtJef.Checked = True
            Case "6"
                rbtUtf8.Checked = True
            Case "7"
                rbtUnicode.Checked = True
            Case Else
                rbtString.Checked = True
        End Select
        ' Needed because setting Checked in code does not raise the Click handlers that normally
        ' call selectInputCode.
        selectInputCode()

    End Sub

    Private Sub frmCHGHEX_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        'エスケープ
        PrivateProfileString.PutIni(Me.ProductName, "Escape", txtEscape.Text.Trim, Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")

        'コピー
        If chkString.Checked = True Then
            ' Each copy flag is stored as "1" or "0", matching the test in Load that treats only
            ' "1" as checked.
            PrivateProfileString.PutIni(Me.ProductName, "CopyString", "1", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        Else
            PrivateProfileString.PutIni(Me.ProductName, "CopyString", "0", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        End If

        If chkShiftjisVert.Checked = True Then
            PrivateProfileString.PutIni(Me.ProductName, "CopyShiftjisVert", "1", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        Else
            PrivateProfileString.PutIni(Me.ProductName, "CopyShiftjisVert", "0", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        End If
        If chkShiftjisData.Checked = True Then
            PrivateProfileString.PutIni(Me.ProductName, "CopyShiftjisData", "1", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        Else
            PrivateProfileString.PutIni(Me.ProductName, "CopyShiftjisData", "0", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        End If

        If chkJisVert.Checked = True Then
            PrivateProfileString.PutIni(Me.ProductName, "CopyJisVert", "1", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        Else
            PrivateProfileString.PutIni(Me.ProductName, "CopyJisVert", "0", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        End If
        If chkJisData.Checked = True Then
            PrivateProfileString.PutIni(Me.ProductName, "CopyJisData", "1", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        Else
            PrivateProfileString.PutIni(Me.ProductName, "CopyJisData", "0", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        End If

        If chkEbcdicVert.Checked = True Then
            PrivateProfileString.PutIni(Me.ProductName, "CopyEbcdicVert", "1", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        Else
            PrivateProfileString.PutIni(Me.ProductName, "CopyEbcdicVert", "0", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        End If
        If chkEbcdicData.Checked = True Then
            PrivateProfileString.PutIni(Me.ProductName, "CopyEbcdicData", "1", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        Else
            PrivateProfileString.PutIni(Me.ProductName, "CopyEbcdicData", "0", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        End If

        If chkJefVert.Checked = True Then
            PrivateProfileString.PutIni(Me.ProductName, "CopyJefVert", "1", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        Else
            PrivateProfileString.PutIni(Me.ProductName, "CopyJefVert", "0", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        End If
        If chkJefData.Checked = True Then
            PrivateProfileString.PutIni(Me.ProductName, "CopyJefData", "1", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        Else
            PrivateProfileString.PutIni(Me.ProductName, "CopyJefData", "0", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        End If

        If chkUtf8Data.Checked = True Then
            PrivateProfileString.PutIni(Me.ProductName, "CopyUtf8Data", "1", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        Else
            PrivateProfileString.PutIni(Me.ProductName, "CopyUtf8Data", "0", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        End If
        If chkUnicodeData.Checked = True Then
            PrivateProfileString.PutIni(Me.ProductName, "CopyUnicodeData", "1", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        Else
            PrivateProfileString.PutIni(Me.ProductName, "CopyUnicodeData", "0", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        End If
        If chkChangeASCII.Checked = True Then
            PrivateProfileString.PutIni(Me.ProductName, "ChangeASCII", "1", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        Else
            PrivateProfileString.PutIni(Me.ProductName, "ChangeASCII", "0", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        End If

        '入力コード
        Select Case True
            ' Select Case True writes the number of the first checked radio button; the mapping
            ' matches the Select in Load.
            Case rbtString.Checked
                PrivateProfileString.PutIni(Me.ProductName, "InputCode", "1", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
            Case rbtShiftJis.Checked
                PrivateProfileString.PutIni(Me.ProductName, "InputCode", "2", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
            Case rbtJis.Checked
                PrivateProfileString.PutIni(Me.ProductName, "InputCode", "3", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
            Case rbtEbcdic.Checked
                PrivateProfileString.PutIni(Me.ProductName, "InputCode", "4", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
            Case rbtJef.Checked
                PrivateProfileString.PutIni(Me.ProductName, "InputCode", "5", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
            Case rbtUtf8.Checked
                PrivateProfileString.PutIni(Me.ProductName, "InputCode", "6", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
            Case rbtUnicode.Checked
                PrivateProfileString.PutIni(Me.ProductName, "InputCode", "7", Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        End Select

        '画面位置
        If Me.WindowState = FormWindowState.Normal Then
            ' The position is saved only in the normal window state, so coordinates of a minimized
            ' or maximized window are never stored.
            PrivateProfileString.PutIni(Me.ProductName, "Top", CStr(Me.Top), Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
            PrivateProfileString.PutIni(Me.ProductName, "Left", CStr(Me.Left), Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        End If

    End Sub

    Private Sub cmdClear_Click(sender As Object, e As EventArgs) Handles cmdClear.Click

        ' A full clear, including the current input box, unlike the partial clear used before each
        ' conversion.
        Call clearForm(True)


    End Sub

    ''' <summary>
    ''' Applies the radio-button choice to the form. It resets all labels, colours and TabStops,
    ''' then re-enables only the boxes of the chosen format. The TabStop True it sets marks the
    ''' input box for clearForm(False), setFocus and the Enter handlers. The "(&amp;S)" and
    ''' "(&amp;W)" label suffixes give the active boxes Alt+S and Alt+W access keys.
    ''' </summary>
    Private Sub selectInputCode()

        'ラジオボタンの状態から領域を設定

        cmdVertPaste.Enabled = False

        ' Labels are reset to plain text so that only the active format's labels carry an access
        ' key.
        lblString.Text = "文字列"
        lblShiftJisData.Text = "Shift JIS"
        lblJisData.Text = "JIS"
        lblEbcdicData.Text = "EBCDIC"
        lblJefData.Text = "JEF"
        lblShiftjisVert.Text = "Shift JIS"
        lblJisVert.Text = "JIS"
        lblEbcdicVert.Text = "EBCDIC"
        lblJefVert.Text = "JEF"
        lblUtf8.Text = "UTF-8"
        lblUnicode.Text = "Unicode"

        txtString.BackColor = VERY_LIGHT_YELLOW
        txtShiftJisData.BackColor = VERY_LIGHT_YELLOW
        txtShiftJisVert.BackColor = VERY_LIGHT_YELLOW
        txtJisData.BackColor = VERY_LIGHT_YELLOW
        txtJisVert.BackColor = VERY_LIGHT_YELLOW
        txtEbcdicData.BackColor = VERY_LIGHT_YELLOW
        txtEbcdicVert.BackColor = VERY_LIGHT_YELLOW
        txtJefData.BackColor = VERY_LIGHT_YELLOW
        txtJefVert.BackColor = VERY_LIGHT_YELLOW
        txtUtf8Data.BackColor = VERY_LIGHT_YELLOW
        txtUnicodeData.BackColor = VERY_LIGHT_YELLOW
        txtEscape.BackColor = VERY_LIGHT_YELLOW

        ' Every box, including the escape box, starts as a non-input; the Select below turns at
        ' most the chosen format's boxes back on.
        txtString.TabStop = False
        txtShiftJisData.TabStop = False
        txtShiftJisVert.TabStop = False
        txtJisData.TabStop = False
        txtJisVert.TabStop = False
        txtEbcdicData.TabStop = False
        txtEbcdicVert.TabStop = False
        txtJefData.TabStop = False
        txtJefVert.TabStop = False
        txtUtf8Data.TabStop = False
        txtUnicodeData.TabStop = False
        txtEscape.TabStop = False

        Select Case True
            Case rbtString.Checked
                lblString.Text = "文字列 (&S)"
                txtString.BackColor = Color.White
                txtString.TabStop = True
                ' String and Unicode input also enable the escape box, because only stringInput
                ' and unicodeInput read txtEscape.
                txtEscape.BackColor = Color.White
                txtEscape.TabStop = True
                txtString.Focus()
            Case rbtShiftJis.Checked
                cmdVertPaste.Enabled = True
                lblShiftJisData.Text = "Shift JIS (&S)"
                ' The vertical box is whitened but keeps TabStop False. White marks it as the
                ' target for cmdVertPaste, while its Enter handler still keeps the user from
                ' typing into it.
                lblShiftjisVert.Text = "Shift JIS (&W)"
                txtShiftJisData.BackColor = Color.White
                txtShiftJisVert.BackColor = Color.White
                txtShiftJisData.TabStop = True
                txtShiftJisData.Focus()
            Case rbtJis.Checked
                cmdVertPaste.Enabled = True
                lblJisData.Text = "JIS (&S)"
                lblJisVert.Text = "JIS (&W)"
                txtJisData.BackColor = Color.White
                txtJisVert.BackColor = Color.White
                txtJisData.TabStop = True
                txtJisData.Focus()
            Case rbtEbcdic.Checked
                cmdVertPaste.Enabled = True
                lblEbcdicData.Text = "EBCDIC (&S)"
                lblEbcdicVert.Text = "EBCDIC (&W)"
                txtEbcdicData.BackColor = Color.White
                txtEbcdicVert.BackColor = Color.White
                txtEbcdicData.TabStop = True
                txtEbcdicData.Focus()
            Case rbtJef.Checked
                cmdVertPaste.Enabled = True
                lblJefData.Text = "JEF (&S)"
                lblJefVert.Text = "JEF (&W)"
                txtJefData.BackColor = Color.White
                txtJefVert.BackColor = Color.White
                txtJefData.TabStop = True
                txtJefData.Focus()
            Case rbtUtf8.Checked
                lblUtf8.Text = "UTF-8 (&S)"
                txtUtf8Data.BackColor = Color.White
                txtUtf8Data.TabStop = True
                txtUtf8Data.Focus()
            Case rbtUnicode.Checked
                lblUnicode.Text = "Unicode (&S)"
                txtUnicodeData.BackColor = Color.White
                txtEscape.BackColor = Color.White
                txtUnicodeData.TabStop = True
                txtEscape.TabStop = True
                txtUnicodeData.Focus()
        End Select
        ' Repaints at once so the colour and label changes appear before any further work.
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' With True, clears all eleven conversion boxes. With False, clears only those whose TabStop
    ''' is False, so the current input is kept and old results are removed. The escape box is never
    ''' cleared. Both paths reset the status bar and then move focus to the input box.
    ''' </summary>
    Private Sub clearForm(ByVal blnAllTextClear As Boolean)

        If blnAllTextClear = True Then
            txtString.Clear()
            txtShiftJisData.Clear()
            txtShiftJisVert.Clear()
            txtJisData.Clear()
            txtJisVert.Clear()
            txtEbcdicData.Clear()
            txtEbcdicVert.Clear()
            txtJefData.Clear()
            txtJefVert.Clear()
            txtUtf8Data.Clear()
            txtUnicodeData.Clear()
        Else
            If txtString.TabStop = False Then
                txtString.Clear()
            End If
            If txtShiftJisData.TabStop = False Then
                txtShiftJisData.Clear()
            End If
            If txtShiftJisVert.TabStop = False Then
                txtShiftJisVert.Clear()
            End If
            If txtJisData.TabStop = False Then
                txtJisData.Clear()
            End If
            If txtJisVert.TabStop = False Then
                txtJisVert.Clear()
            End If
            If txtEbcdicData.TabStop = False Then
                txtEbcdicData.Clear()
            End If
            If txtEbcdicVert.TabStop = False Then
                txtEbcdicVert.Clear()
            End If
            If txtJefData.TabStop = False Then
                txtJefData.Clear()
            End If
            If txtJefVert.TabStop = False Then
                txtJefVert.Clear()
            End If
            If txtUtf8Data.TabStop = False Then
                txtUtf8Data.Clear()
            End If
            If txtUnicodeData.TabStop = False Then
                txtUnicodeData.Clear()
            End If
        End If
        lblJIS2004.Text = String.Empty
        ' The default status text lists the keyboard shortcuts handled in frmCHGHEX_KeyDown.
        sbrStatus.Text = "[F1] バージョン情報/[Ctrl]+C コピー/[Ctrl]+P 画面印刷"
        sbrLength.Text = String.Empty
        sbrSurrogate.Text = String.Empty
        Me.Refresh()
        setFocus()

    End Sub

    ''' <summary>
    ''' Walks only the direct children of the form, in Controls collection order rather than tab
    ''' order. It focuses the first TextBox with TabStop True that is not the escape box, which
    ''' after selectInputCode is the single input data box.
    ''' </summary>
    Private Sub setFocus() ' フォーカスを設定（TextBox有効かつEscape以外の最初の項目）

        Dim objControl As Control ' 定型処理

        For Each objControl In Me.Controls

            If TypeOf objControl Is TextBox AndAlso objControl.Name <> "txtEscape" Then
                If objControl.TabStop = True Then
                    objControl.Focus()
                    Exit Sub
                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' Accepts a two-row hex dump from the clipboard, with high digits on the top row and low
    ''' digits below. It pairs the rows column by column into a flat hex string, fills the active
    ''' data and vertical boxes, and then runs the normal conversion.
    ''' </summary>
    Private Sub cmdVertPaste_Click(sender As Object, e As EventArgs) Handles cmdVertPaste.Click

        Dim strPasteData As String   ' 貼り付けデータ
        Dim strClipText As String    ' クリップボード上テキスト
        Dim strViewVert() As String   ' メモ行単位に分割した配列

        ' Old results are cleared first, so a rejected paste leaves the form showing only the
        ' input and the error message.
        Call clearForm(False)

        ' クリップボード内のデータを取得
        Dim ClipDataObject As IDataObject = Clipboard.GetDataObject
        ' GetDataPresent(String) accepts any data that can be read as text; anything else, such as
        ' an image, is rejected before GetText is called.
        If ClipDataObject Is Nothing Then
            sbrStatus.Text = "▲貼り付けるデータがありません。"
            Exit Sub
        ElseIf ClipDataObject.GetDataPresent(GetType(String)) = False Then
            sbrStatus.Text = "▲貼り付けることができない形式です。"
            Exit Sub
        End If

        ' テキストデータとして取得
        strClipText = Clipboard.GetText

        '行分割
        strViewVert = Split(strClipText, vbCrLf)
        ' Splitting at CRLF must give exactly two rows, or three when the third is blank (a
        ' trailing newline). For example, "81\r\n40\r\n" gives ("81","40",""), which is accepted.
        ' Text with LF-only line ends gives one entry and is rejected.
        If UBound(strViewVert) < 1 Then
            sbrStatus.Text = "▲貼り付けることができない形式です。"
            Exit Sub
        ElseIf UBound(strViewVert) > 2 Then
            sbrStatus.Text = "▲貼り付けることができない形式です。"
            Exit Sub
        ElseIf UBound(strViewVert) = 2 Then
            If Trim(strViewVert(2)) <> String.Empty Then
                sbrStatus.Text = "▲貼り付けることができない形式です。"
                Exit Sub
            End If
        End If
        ' 処理のため文字数をそろえる
        If Len(strViewVert(0)) <> Len(strViewVert(1)) Then
            ' Columns are paired by position, so rows of different lengths cannot be matched and
            ' the paste is refused.
            sbrStatus.Text = "▲貼り付けることができない形式です。"
            Exit Sub
        End If

        ' 16進数数値の対応のため、すべて大文字にする
        strViewVert(0) = StrConv(strViewVert(0), vbUpperCase)
        strViewVert(1) = StrConv(strViewVert(1), vbUpperCase)

        ' 16進数以外の文字の行のデータを取り除く
        strPasteData = String.Empty
        ' A column is kept only when both its characters are among the listed hex digits, and
        ' then both are appended. Separator columns such as spaces drop out.
        For intCharNumber As Integer = 1 To Len(strViewVert(0))
            ' 16進数対象文字のみ処理する
            If InStr(1, "01234567890ABCDEF", Mid(strViewVert(0), intCharNumber, 1)) > 0 And InStr(1, "01234567890ABCDEF", Mid(strViewVert(1), intCharNumber, 1)) > 0 Then
                ' 16進数の行へ追加
                strPasteData = strPasteData & Mid(strViewVert(0), intCharNumber, 1) & Mid(strViewVert(1), intCharNumber, 1)
            End If
        Next
        ' 余分なスペースなどが入っている可能性があるので図面データ(16進数)を整形
        strPasteData = cleanData(strPasteData)

        ' Worked example: top row "8 8" over bottom row "2 A" keeps column 1 ("8","2") and column
        ' 3 ("8","A") and drops the space column, giving "828A" before cleanData. The target is
        ' found by BackColor, which selectInputCode sets White only for the chosen byte format's
        ' vertical box.
        Select Case True
            Case txtShiftJisVert.BackColor = Color.White
                txtShiftJisData.Text = strPasteData
                ' The vertical box gets the two uppercased rows; an optional blank third row is
                ' not carried over.
                txtShiftJisVert.Text = strViewVert(0) & vbCrLf & strViewVert(1)
            Case txtJisVert.BackColor = Color.White
                txtJisData.Text = strPasteData
                txtJisVert.Text = strViewVert(0) & vbCrLf & strViewVert(1)
            Case txtEbcdicVert.BackColor = Color.White
                txtEbcdicData.Text = strPasteData
                txtEbcdicVert.Text = strViewVert(0) & vbCrLf & strViewVert(1)
            Case txtJefVert.BackColor = Color.White
                txtJefData.Text = strPasteData
                txtJefVert.Text = strViewVert(0) & vbCrLf & strViewVert(1)
        End Select

        ' cmdEnter_Click calls clearForm(False) again, which clears the vertical box (TabStop
        ' False), and the conversion then refills it from the data box. The layout finally shown
        ' is therefore the regenerated one, not the pasted text.
        Call cmdEnter_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Runs one conversion. It clears every non-input box, resets the shared blnError flag so a
    ''' failure from an earlier run is not reported again, dispatches on the selected format, and
    ''' then inspects the resulting string with stringCheck.
    ''' </summary>
    Private Sub cmdEnter_Click(sender As Object, e As EventArgs) Handles cmdEnter.Click

        Call clearForm(False)
        sbrLength.Text = String.Empty
        sbrSurrogate.Text = String.Empty

        'エラーフラグを初期化
        blnError = False

        Select Case True
            Case rbtString.Checked
                Call stringInput()
            Case rbtShiftJis.Checked
                Call shiftjisInput()
            Case rbtJis.Checked
                Call jisInput()
            Case rbtEbcdic.Checked
                Call ebcdicInput()
            Case rbtJef.Checked
                Call jefInput()
            Case rbtUtf8.Checked
                Call utf8Input()
            Case rbtUnicode.Checked
                Call unicodeInput()
        End Select
        ' Runs for every format because each input routine leaves its decoded text in txtString;
        ' stringCheck returns at once when that is empty.
        Call stringCheck()

        Me.Refresh()

    End Sub

    ''' <summary>
    ''' An empty input returns before any status change, leaving the key-hint text from clearForm.
    ''' Every byte form is encoded straight from txtString and its vertical view is built from that
    ''' hex text.
    ''' </summary>
    Private Sub stringInput()

        If txtString.Text = String.Empty Then Exit Sub

        sbrStatus.Text = String.Empty
        lblJIS2004.Text = String.Empty

        txtShiftJisData.Text = stringToShiftjis(txtString.Text)
        txtShiftJisVert.Text = dataToVertical(txtShiftJisData.Text)

        txtJisData.Text = stringToJis(txtString.Text)
        txtJisVert.Text = dataToVertical(txtJisData.Text)

        txtEbcdicData.Text = stringToEbcdic(txtString.Text)
        txtEbcdicVert.Text = dataToVertical(txtEbcdicData.Text)

        txtJefData.Text = stringToJef(txtString.Text)
        txtJefVert.Text = dataToVertical(txtJefData.Text)

        txtUtf8Data.Text = stringToUtf8(txtString.Text)
        ' The Unicode box is derived from the UTF-8 hex just written, not from txtString, so
        ' stringToUtf8 must run first. The escape prefix and the ASCII checkbox are passed through
        ' to the conversion.
        txtUnicodeData.Text = utf8ToUnicode(txtUtf8Data.Text, txtEscape.Text, chkChangeASCII.Checked)

        If blnError = True Then
            sbrStatus.Text = "変換できない文字が入力されました。"
        End If

    End Sub

    ''' <summary>
    ''' The typed Shift JIS hex is decoded to txtString and left as entered; only its vertical view
    ''' is rebuilt. Every other form is then encoded from the decoded string.
    ''' </summary>
    Private Sub shiftjisInput()

        If txtShiftJisData.Text = String.Empty Then Exit Sub

        sbrStatus.Text = String.Empty
        lblJIS2004.Text = String.Empty

        txtString.Text = shiftjisToString(txtShiftJisData.Text)
        txtShiftJisVert.Text = dataToVertical(txtShiftJisData.Text)

        txtJisData.Text = stringToJis(txtString.Text)
        txtJisVert.Text = dataToVertical(txtJisData.Text)

        txtEbcdicData.Text = stringToEbcdic(txtString.Text)
        txtEbcdicVert.Text = dataToVertical(txtEbcdicData.Text)

        txtJefData.Text = stringToJef(txtString.Text)
        txtJefVert.Text = dataToVertical(txtJefData.Text)

        txtUtf8Data.Text = stringToUtf8(txtString.Text)
        txtUnicodeData.Text = utf8ToUnicode(txtUtf8Data.Text, txtEscape.Text, chkChangeASCII.Checked)

        If blnError = True Then
            sbrStatus.Text = "変換できないコードが入力されました。"
        End If

    End Sub

    Private Sub jisInput()

        If txtJisData.Text = String.Empty Then Exit Sub

        sbrStatus.Text = String.Empty
        lblJIS2004.Text = String.Empty

        ' JIS is not decoded directly. It is turned into Shift JIS first, and txtString is decoded
        ' from that, so txtShiftJisData must be filled before the next step.
        txtShiftJisData.Text = jisToShiftjis(txtJisData.Text)
        txtShiftJisVert.Text = dataToVertical(txtShiftJisData.Text)

        txtString.Text = shiftjisToString(txtShiftJisData.Text)
        txtJisVert.Text = dataToVertical(txtJisData.Text)

        txtEbcdicData.Text = stringToEbcdic(txtString.Text)
        txtEbcdicVert.Text = dataToVertical(txtEbcdicData.Text)

        txtJefData.Text = stringToJef(txtString.Text)
        txtJefVert.Text = dataToVertical(txtJefData.Text)

        txtUtf8Data.Text = stringToUtf8(txtString.Text)
        txtUnicodeData.Text = utf8ToUnicode(txtUtf8Data.Text, txtEscape.Text, chkChangeASCII.Checked)

        If blnError = True Then
            sbrStatus.Text = "変換できないコードが入力されました。"
        Else
            ' On success the status notes that when full-width and half-width codes are mixed, the
            ' full-width reading is given priority.
            sbrStatus.Text = "[JIS] 全角の文字のコードと半角の文字のコードが混在している場合、全角のコードの変換を優先しています。"
        End If

    End Sub

    ''' <summary>
    ''' Same decode-then-re-encode scheme as shiftjisInput, starting from EBCDIC hex, with the same
    ''' full-width-priority note on success.
    ''' </summary>
    Private Sub ebcdicInput()

        If txtEbcdicData.Text = String.Empty Then Exit Sub

        sbrStatus.Text = String.Empty
        lblJIS2004.Text = String.Empty

        txtString.Text = ebcdicToString(txtEbcdicData.Text)
        txtEbcdicVert.Text = dataToVertical(txtEbcdicData.Text)

        txtShiftJisData.Text = stringToShiftjis(txtString.Text)
        txtShiftJisVert.Text = dataToVertical(txtShiftJisData.Text)

        txtJisData.Text = stringToJis(txtString.Text)
        txtJisVert.Text = dataToVertical(txtJisData.Text)

        txtJefData.Text = stringToJef(txtString.Text)
        txtJefVert.Text = dataToVertical(txtJefData.Text)

        txtUtf8Data.Text = stringToUtf8(txtString.Text)
        txtUnicodeData.Text = utf8ToUnicode(txtUtf8Data.Text, txtEscape.Text, chkChangeASCII.Checked)

        If blnError = True Then
            sbrStatus.Text = "変換できないコードが入力されました。"
        Else
            sbrStatus.Text = "[EBCDIC] 全角の文字のコードと半角の文字のコードが混在している場合、全角のコードの変換を優先しています。"
        End If

    End Sub

    ''' <summary>
    ''' Same scheme starting from JEF hex; txtJefData is left as typed and only its vertical view is
    ''' rebuilt.
    ''' </summary>
    Private Sub jefInput()

        If txtJefData.Text = String.Empty Then Exit Sub

        sbrStatus.Text = String.Empty
        lblJIS2004.Text = String.Empty

        txtString.Text = jefToString(txtJefData.Text)
        txtJefVert.Text = dataToVertical(txtJefData.Text)

        txtShiftJisData.Text = stringToShiftjis(txtString.Text)
        txtShiftJisVert.Text = dataToVertical(txtShiftJisData.Text)

        txtJisData.Text = stringToJis(txtString.Text)
        txtJisVert.Text = dataToVertical(txtJisData.Text)

        txtEbcdicData.Text = stringToEbcdic(txtString.Text)
        txtEbcdicVert.Text = dataToVertical(txtEbcdicData.Text)

        txtUtf8Data.Text = stringToUtf8(txtString.Text)
        txtUnicodeData.Text = utf8ToUnicode(txtUtf8Data.Text, txtEscape.Text, chkChangeASCII.Checked)

        If blnError = True Then
            sbrStatus.Text = "変換できないコードが入力されました。"
        Else
            sbrStatus.Text = "[JEF] 全角の文字のコードと半角の文字のコードが混在している場合、全角のコードの変換を優先しています。"
        End If

    End Sub

    ''' <summary>
    ''' UTF-8 has no vertical view. The Unicode box is computed from the typed UTF-8 text, while the
    ''' byte forms come from the decoded string.
    ''' </summary>
    Private Sub utf8Input()

        If txtUtf8Data.Text = String.Empty Then Exit Sub

        sbrStatus.Text = String.Empty
        lblJIS2004.Text = String.Empty

        txtString.Text = utf8ToString(txtUtf8Data.Text)

        txtShiftJisData.Text = stringToShiftjis(txtString.Text)
        txtShiftJisVert.Text = dataToVertical(txtShiftJisData.Text)

        txtJisData.Text = stringToJis(txtString.Text)
        txtJisVert.Text = dataToVertical(txtJisData.Text)

        txtEbcdicData.Text = stringToEbcdic(txtString.Text)
        txtEbcdicVert.Text = dataToVertical(txtEbcdicData.Text)

        txtJefData.Text = stringToJef(txtString.Text)
        txtJefVert.Text = dataToVertical(txtJefData.Text)

        txtUnicodeData.Text = utf8ToUnicode(txtUtf8Data.Text, txtEscape.Text, chkChangeASCII.Checked)

        If blnError = True Then
            sbrStatus.Text = "変換できないコードが入力されました。"
        End If

    End Sub

    ''' <summary>
    ''' Decodes the Unicode box into txtString. Without an escape, or when the escape does not occur
    ''' in the text, the whole text goes to unicodeHexToString. Otherwise the text is split at each
    ''' escape. Text before the first escape is kept literally. Each later piece is trimmed, and its
    ''' length decides how it is read: two characters go to shiftjisToString; more than four have
    ''' their first four converted and the rest appended; other lengths are converted whole. A piece
    ''' that yields nothing becomes "〓". The Unicode box itself is never rewritten.
    ''' </summary>
    Private Sub unicodeInput()

        Dim strTempString As String
        Dim strUnicodeData() As String

        If txtUnicodeData.Text = String.Empty Then Exit Sub

        sbrStatus.Text = String.Empty
        lblJIS2004.Text = String.Empty

        If txtEscape.Text.Trim = String.Empty Then
            txtString.Text = unicodeHexToString(txtUnicodeData.Text)
        Else
            ' InStr returns 0 when the trimmed escape is absent, so text without any escape is
            ' read as a single hex value.
            If InStr(1, txtUnicodeData.Text.Trim, txtEscape.Text.Trim) < 1 Then
                txtString.Text = unicodeHexToString(txtUnicodeData.Text)
            Else
                'エスケープ区切り
                strUnicodeData = Split(txtUnicodeData.Text.Trim, txtEscape.Text.Trim)
                txtString.Text = strUnicodeData(0).Trim
                For i As Integer = 1 To UBound(strUnicodeData)
                    'Unicode先頭に空白などがある場合
                    strUnicodeData(i) = strUnicodeData(i).Trim
                    ' Empty pieces, as from two escapes in a row or a trailing escape, are skipped
                    ' without adding a placeholder.
                    If strUnicodeData(i) <> String.Empty Then
                        ' The length is tested after trimming, so a space-padded "41 " still
                        ' counts as two characters.
                        If strUnicodeData(i).Length = 2 Then
                            '2バイトならシフトJISと看做す
                            strTempString = shiftjisToString(strUnicodeData(i))
                        ElseIf strUnicodeData(i).Length > 4 Then
                            '4文字超の場合、4文字がUnicodeで残りはそのまま連結
                            strTempString = unicodeHexToString(Strings.Left(strUnicodeData(i), 4))
                            strTempString = strTempString & Strings.Right(strUnicodeData(i), strUnicodeData(i).Length - 4)
                        Else
                            'Unicode
                            strTempString = unicodeHexToString(strUnicodeData(i))
                        End If
                        ' An empty conversion result is shown as "〓" so the position of an
                        ' unreadable piece stays visible in the string.
                        If strTempString <> String.Empty Then
                            txtString.Text = txtString.Text & strTempString
                        Else
                            '変換できない場合
                            txtString.Text = txtString.Text & "〓"
                        End If
                    End If
                Next
            End If
        End If

        ' If the conversion failed and produced no string at all, the routine exits with a format
        ' hint and the other boxes stay cleared. A partial failure only warns, and encoding
        ' continues from whatever was decoded.
        If blnError = True Then
            If txtString.Text = String.Empty Then
                sbrStatus.Text = "▲エスケープしない場合、Unicodeは4～6桁の16進数(0000-10FFFF)を指定してください"
                Exit Sub
            Else
                sbrStatus.Text = "一部に変換できないコードが入力されました。"
            End If
        End If

        ' Every form except Unicode is re-encoded from the decoded string; UTF-8 is filled too,
        ' but unlike the other modes it is not fed back into the Unicode box.
        txtShiftJisData.Text = stringToShiftjis(txtString.Text)
        txtShiftJisVert.Text = dataToVertical(txtShiftJisData.Text)

        txtJisData.Text = stringToJis(txtString.Text)
        txtJisVert.Text = dataToVertical(txtJisData.Text)

        txtEbcdicData.Text = stringToEbcdic(txtString.Text)
        txtEbcdicVert.Text = dataToVertical(txtEbcdicData.Text)

        txtJefData.Text = stringToJef(txtString.Text)
        txtJefVert.Text = dataToVertical(txtJefData.Text)

        txtUtf8Data.Text = stringToUtf8(txtString.Text)

    End Sub

    ''' <summary>
    ''' Fills the status-bar details for the decoded string: the count of text elements, whether any
    ''' element is a surrogate pair or a combining sequence, and whether any character appears in
    ''' the JIS X 0213:2004 changed or added character resource lists.
    ''' </summary>
    Private Sub stringCheck()

        Dim strTarget As String
        Dim strCharacterString As String
        Dim blnSurrogate As Boolean = False
        Dim blnCombining As Boolean = False
        Dim blnModified As Boolean
        Dim blnNew As Boolean

        If txtString.Text = String.Empty Then Exit Sub

        strTarget = txtString.Text

        ' ParseCombiningCharacters returns the start index of each text element, so its length is
        ' the element count. Example: か followed by a combining voiced mark has Len 2 but shows 1.
        sbrLength.Text = CStr(StringInfo.ParseCombiningCharacters(strTarget).Length)

        Dim tee As TextElementEnumerator

        tee = StringInfo.GetTextElementEnumerator(strTarget)
        ' The enumerator is positioned before the first element, so MoveNext must succeed before
        ' GetTextElement is called.
        tee.Reset()

        Dim teStr As String

        While tee.MoveNext()
            teStr = tee.GetTextElement()
            If 1 < teStr.Length Then
                ' An element of exactly two chars that forms a surrogate pair counts as a
                ' surrogate. Any other multi-char element, such as a surrogate pair plus a
                ' variation selector (three chars), counts as combining.
                If Len(teStr) = 2 AndAlso Char.IsSurrogatePair(teStr, 0) Then
                    blnSurrogate = True
                Else
                    blnCombining = True
                End If
            End If
        End While

        ' Only one message fits, so a surrogate pair takes precedence over a combining sequence
        ' when both occur.
        Select Case True
            Case blnSurrogate
                sbrSurrogate.Text = "サロゲートペアを含む"
            Case blnCombining
                sbrSurrogate.Text = "結合文字を含む"
            Case Else
                sbrSurrogate.Text = String.Empty
        End Select

        blnModified = False
        blnNew = False
        ' Scans UTF-16 units one at a time via Mid. ElseIf means a character found in the changed
        ' list is not also looked up in the added list.
        For intCharNumber As Integer = 1 To Len(strTarget)
            strCharacterString = Mid(strTarget, intCharNumber, 1)
            If InStr(My.Resources.JIS2004_MOD_CHARACTERS, strCharacterString) > 0 Then
                blnModified = True
            ElseIf InStr(My.Resources.JIS2004_NEW_CHARACTERS, strCharacterString) > 0 Then
                blnNew = True
            End If
            ' Stops scanning once both kinds have been found, since neither flag can change
            ' afterwards.
            If blnModified = True And blnNew = True Then
                Exit For
            End If
        Next

        If blnModified = True Then
            lblJIS2004.Text = "▼JIS X 0213:2004で字形変更された文字があります。"
        End If

        ' The added-character note is appended, so both notes can appear one after the other in
        ' the label.
        If blnNew = True Then
            lblJIS2004.Text = lblJIS2004.Text & "▼JIS X 0213:2004で追加された文字があります(変換できません)。"
        End If

    End Sub

    ''' <summary>
    ''' Builds one clipboard text from the checked boxes in a fixed order, each followed by a blank
    ''' line. Example: with only chkString checked and "あ" in it, the buffer is "あ" &amp; CRLF &amp;
    ''' CRLF. A checked but empty box still adds its line breaks.
    ''' </summary>
    Private Sub copyProcess()

        Dim s_buffer As String = String.Empty

        If chkString.Checked = True Then
            s_buffer = s_buffer & txtString.Text & vbCrLf & vbCrLf
        End If
        If chkShiftjisData.Checked = True Then
            s_buffer = s_buffer & txtShiftJisData.Text & vbCrLf & vbCrLf
        End If
        If chkShiftjisVert.Checked = True Then
            s_buffer = s_buffer & txtShiftJisVert.Text & vbCrLf & vbCrLf
        End If
        If chkJisData.Checked = True Then
            s_buffer = s_buffer & txtJisData.Text & vbCrLf & vbCrLf
        End If
        If chkJisVert.Checked = True Then
            s_buffer = s_buffer & txtJisVert.Text & vbCrLf & vbCrLf
        End If
        If chkEbcdicData.Checked = True Then
            s_buffer = s_buffer & txtEbcdicData.Text & vbCrLf & vbCrLf
        End If
        If chkEbcdicVert.Checked = True Then
            s_buffer = s_buffer & txtEbcdicVert.Text & vbCrLf & vbCrLf
        End If
        If chkJefData.Checked = True Then
            s_buffer = s_buffer & txtJefData.Text & vbCrLf & vbCrLf
        End If
        If chkJefVert.Checked = True Then
            s_buffer = s_buffer & txtJefVert.Text & vbCrLf & vbCrLf
        End If
        If chkUtf8Data.Checked = True Then
            s_buffer = s_buffer & txtUtf8Data.Text & vbCrLf & vbCrLf
        End If
        If chkUnicodeData.Checked = True Then
            ' The Unicode block ends with three line breaks instead of two.
            s_buffer = s_buffer & txtUnicodeData.Text & vbCrLf & vbCrLf & vbCrLf
        End If

        ' Clipboard.SetText throws on an empty string, so the clipboard is touched only when at
        ' least one box was selected.
        If s_buffer <> String.Empty Then
            Clipboard.Clear()
            Clipboard.SetText(s_buffer)
        End If

    End Sub

    ''' <summary>
    ''' Close raises FormClosing, so closing this way saves the settings as well.
    ''' </summary>
    Private Sub cmdExit_Click(sender As Object, e As EventArgs)

        Call Close()

    End Sub

    ''' <summary>
    ''' Copies the whole box regardless of selection. The empty check matters because
    ''' Clipboard.SetText throws on an empty string, and setFocus returns focus to the input box
    ''' afterwards. The other DoubleClick handlers repeat this for their own boxes.
    ''' </summary>
    Private Sub txtString_DoubleClick(sender As Object, e As EventArgs) Handles txtString.DoubleClick
        If txtString.Text.Length = 0 Then
            Exit Sub
        End If

        Clipboard.Clear()
        Clipboard.SetText(txtString.Text)
        setFocus()

    End Sub

    Private Sub txtShiftJisVert_DoubleClick(sender As Object, e As EventArgs) Handles txtShiftJisVert.DoubleClick

        If txtShiftJisVert.Text.Length = 0 Then
            Exit Sub
        End If

        Clipboard.Clear()
        Clipboard.SetText(txtShiftJisVert.Text)
        setFocus()

    End Sub

    Private Sub txtJisVert_DoubleClick(sender As Object, e As EventArgs) Handles txtJisVert.DoubleClick

        If txtJisVert.Text.Length = 0 Then
            Exit Sub
        End If

        Clipboard.Clear()
        Clipboard.SetText(txtJisVert.Text)
        setFocus()

    End Sub

    Private Sub txtEbcdicVert_DoubleClick(sender As Object, e As EventArgs) Handles txtEbcdicVert.DoubleClick

        If txtEbcdicVert.Text.Length = 0 Then
            Exit Sub
        End If

        Clipboard.Clear()
        Clipboard.SetText(txtEbcdicVert.Text)
        setFocus()

    End Sub

    Private Sub txtJefVert_DoubleClick(sender As Object, e As EventArgs) Handles txtJefVert.DoubleClick

        If txtJefVert.Text.Length = 0 Then
            Exit Sub
        End If

        Clipboard.Clear()
        Clipboard.SetText(txtJefVert.Text)
        setFocus()

    End Sub

    Private Sub txtShiftJisData_DoubleClick(sender As Object, e As EventArgs) Handles txtShiftJisData.DoubleClick

        If txtShiftJisData.Text.Length = 0 Then
            Exit Sub
        End If

        Clipboard.Clear()
        Clipboard.SetText(txtShiftJisData.Text)
        setFocus()

    End Sub

    Private Sub txtJisData_DoubleClick(sender As Object, e As EventArgs) Handles txtJisData.DoubleClick

        If txtJisData.Text.Length = 0 Then
            Exit Sub
        End If

        Clipboard.Clear()
        Clipboard.SetText(txtJisData.Text)
        setFocus()

    End Sub

    Private Sub txtEbcdicData_DoubleClick(sender As Object, e As EventArgs) Handles txtEbcdicData.DoubleClick

        If txtEbcdicData.Text.Length = 0 Then
            Exit Sub
        End If

        Clipboard.Clear()
        Clipboard.SetText(txtEbcdicData.Text)
        setFocus()

    End Sub

    Private Sub txtJefData_DoubleClick(sender As Object, e As EventArgs) Handles txtJefData.DoubleClick

        If txtJefData.Text.Length = 0 Then
            Exit Sub
        End If

        Clipboard.Clear()
        Clipboard.SetText(txtJefData.Text)
        setFocus()

    End Sub

    Private Sub txtUtf8Data_DoubleClick(sender As Object, e As EventArgs) Handles txtUtf8Data.DoubleClick

        If txtUtf8Data.Text.Length = 0 Then
            Exit Sub
        End If

        Clipboard.Clear()
        Clipboard.SetText(txtUtf8Data.Text)
        setFocus()

    End Sub

    Private Sub txtUnicodeData_DoubleClick(sender As Object, e As EventArgs) Handles txtUnicodeData.DoubleClick

        If txtUnicodeData.Text.Length = 0 Then
            Exit Sub
        End If

        Clipboard.Clear()
        Clipboard.SetText(txtUnicodeData.Text)
        setFocus()

    End Sub

    ''' <summary>
    ''' Each copy button reuses the matching DoubleClick handler; the handlers ignore sender and e,
    ''' so passing the button's arguments is harmless.
    ''' </summary>
    Private Sub cmdCopyString_Click(sender As Object, e As EventArgs) Handles cmdCopyString.Click

        txtString_DoubleClick(sender, e)

    End Sub

    Private Sub cmdCopyShiftJisVert_Click(sender As Object, e As EventArgs) Handles cmdCopyShiftJisVert.Click

        txtShiftJisVert_DoubleClick(sender, e)

    End Sub

    Private Sub cmdCopyJisVert_Click(sender As Object, e As EventArgs) Handles cmdCopyJisVert.Click

        txtJisVert_DoubleClick(sender, e)

    End Sub

    Private Sub cmdCopyEbcdicVert_Click(sender As Object, e As EventArgs) Handles cmdCopyEbcdicVert.Click

        txtEbcdicVert_DoubleClick(sender, e)

    End Sub

    Private Sub cmdCopyJefVert_Click(sender As Object, e As EventArgs) Handles cmdCopyJefVert.Click

        txtJefVert_DoubleClick(sender, e)

    End Sub

    Private Sub cmdCopyShiftJisData_Click(sender As Object, e As EventArgs) Handles cmdCopyShiftJisData.Click

        txtShiftJisData_DoubleClick(sender, e)

    End Sub

    Private Sub cmdCopyJisData_Click(sender As Object, e As EventArgs) Handles cmdCopyJisData.Click

        txtJisData_DoubleClick(sender, e)

    End Sub

    Private Sub cmdCopyEbcdicData_Click(sender As Object, e As EventArgs) Handles cmdCopyEbcdicData.Click

        txtEbcdicData_DoubleClick(sender, e)

    End Sub

    Private Sub cmdCopyJefData_Click(sender As Object, e As EventArgs) Handles cmdCopyJefData.Click

        txtJefData_DoubleClick(sender, e)

    End Sub

    Private Sub cmdCopyUtf8Data_Click(sender As Object, e As EventArgs) Handles cmdCopyUtf8Data.Click

        txtUtf8Data_DoubleClick(sender, e)

    End Sub

    Private Sub cmdCopyUnicodeData_Click(sender As Object, e As EventArgs) Handles cmdCopyUnicodeData.Click

        txtUnicodeData_DoubleClick(sender, e)

    End Sub

End Class
