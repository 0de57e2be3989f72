''' <summary>
''' Dialog that edits a start number, a format, and leading and trailing text, and shows the result
''' of 連番format for them in TextBox表現. isFile書式 must be set before the form loads, because it
''' decides whether values are read from and saved to the ff or the fd settings. Every input change
''' recomputes the preview through text更新. While the format contains an s or m, each Timer1 tick
''' does so too. Values are loaded on Load and saved when the form closes.
''' </summary>
Public Class Form_File名連番指示
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub
    Public isFile書式 As Boolean = True
    ' コントロールの初期化する関数は InitializeComponent の後に追加します。

    Private Sub Form_File名入力補助_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Formをマウス位置に配置(Me, Button閉じる)
        ' Runs after the caller has set isFile書式, which picks the settings group used to fill the
        ' controls and to prefix the title.
        LoadSettings()
        set書式list()
        ' Reads the format text that LoadSettings has just placed in the combo.
        timerSet()

        Button1.Select()

    End Sub
    Private Sub LoadSettings()
        If isFile書式 Then
            Me.Text = "File " & Me.Text
            開始番号.Value = My.Settings.ff開始番号
            combo書式.Text = My.Settings.ff書式
            接頭文字.Text = My.Settings.ff接頭
            接尾文字.Text = My.Settings.ff接尾
        Else
            Me.Text = "Folder " & Me.Text
            開始番号.Value = My.Settings.fd開始番号
            combo書式.Text = My.Settings.fd書式
            接頭文字.Text = My.Settings.fd接頭
            接尾文字.Text = My.Settings.fd接尾
        End If
    End Sub
    Private Sub SaveSettings()
        If isFile書式 Then
            My.Settings.ff開始番号 = 開始番号.Value
            My.Settings.ff書式 = combo書式.Text
            My.Settings.ff接頭 = 接頭文字.Text
            My.Settings.ff接尾 = 接尾文字.Text
        Else
            My.Settings.fd開始番号 = 開始番号.Value
            My.Settings.fd書式 = combo書式.Text
            My.Settings.fd接頭 = 接頭文字.Text
            My.Settings.fd接尾 = 接尾文字.Text
        End If
    End Sub
    Private Sub Form_File名入力補助_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' The change handlers fired while Load assigns values find the form unable to take focus,
        ' so text更新 skips them; this call produces the first preview.
        text更新()
    End Sub
    Private Sub Form_File名入力補助_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        SaveSettings()

    End Sub
    Private Sub timerSet()
        Dim f As String = combo書式.Text
        ' Any s or m in the format keeps the timer running so the preview is redrawn on each tick;
        ' otherwise the timer is stopped and the preview changes only on edits.
        If InStr(f, "s") > 0 OrElse
            InStr(f, "m") > 0 Then
            Timer1.Start()
        Else
            Timer1.Stop()
        End If
    End Sub
    Private Sub Button0_Click(sender As Object, e As EventArgs) Handles Button0.Click

        開始番号.Value = 0
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        開始番号.Value = 1
    End Sub
    Private Sub 番号_ValueChanged(sender As Object, e As EventArgs) Handles 開始番号.ValueChanged

        text更新()
    End Sub

    Private Sub 日付書式_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo書式.SelectedIndexChanged, combo書式.TextChanged

        text更新()
        ' Re-evaluated on every format edit, since the new text may add or remove an s or m.
        timerSet()

    End Sub

    Private Sub 接頭文字_TextChanged(sender As Object, e As EventArgs) Handles 接頭文字.TextChanged

        text更新()

    End Sub

    Private Sub 接尾文字_TextChanged(sender As Object, e As EventArgs) Handles 接尾文字.TextChanged

        text更新()

    End Sub
    Private Sub text更新()
        ' CanFocus stays false until the form is visible and enabled, which blocks recomputation
        ' during Load.
        If Me.CanFocus Then
            Dim t As String = 連番format(
                                        CInt(開始番号.Value),
                                        combo書式.Text,
                                        接頭文字.Text,
                                        接尾文字.Text)

            TextBox表現.Text = t
        End If

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        text更新()

    End Sub

    Private Sub Button閉じる_Click(sender As Object, e As EventArgs) Handles Button閉じる.Click

        Me.Close()

    End Sub

    Private Sub 番号_KeyDown(sender As Object, e As KeyEventArgs) Handles 開始番号.KeyDown
        Select Case e.KeyCode
            Case Keys.Space
                開始番号.Value = 1
                e.Handled = True

            Case Keys.Left

                ' Exit Select leaves e.Handled False, so at 0 the key falls through to the
                ' control's own handling.
                If 開始番号.Value <= 0 Then Exit Select

                開始番号.Value -= 1
                e.Handled = True

            Case Keys.Right

                ' At Maximum the key is likewise left unhandled.
                If 開始番号.Value >= 開始番号.Maximum Then Exit Select

                開始番号.Value += 1
                e.Handled = True

            Case Keys.C

                ' Closing here still runs FormClosed, so the current values are saved.
                Me.Close()

        End Select

    End Sub

    Private Sub ButtonHelp_Click(sender As Object, e As EventArgs) Handles ButtonHelp.Click

        Help("format")

    End Sub

    Private Sub LabelFormat_Click(sender As Object, e As EventArgs) Handles LabelFormat.Click

        ' The list is stored in ff書式list whatever isFile書式 is, so both modes share one list.
        My.Settings.ff書式list =
            テキスト編集("Format List", My.Settings.ff書式list, Me.Width)

        ' Refills the combo at once so the edited list takes effect.
        set書式list()

    End Sub
    Private Sub set書式list()

        SetComboList(combo書式, My.Settings.ff書式list)

    End Sub
End Class
