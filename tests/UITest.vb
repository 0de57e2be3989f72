''' <summary>
''' Base of the tests: the main window as the program starts it (its default instance, settings at
''' their defaults), a fresh folder for each test, and answers for the dialogs a test opens.
''' </summary>
Public MustInherit Class UITest
    Implements IDisposable

    Protected ReadOnly Main As Form画像一括copy
    Protected ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "gacopy_" & Guid.NewGuid().ToString("N"))
    Protected ReadOnly Messages As New List(Of String)
    Private ReadOnly 予定 As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly 済み As New HashSet(Of Form)
    Private WithEvents Timer1 As New Timer With {.Interval = 20}
    Private 待ち As Integer
    Private 予定外 As String

    Protected Sub New()
        Directory.CreateDirectory(Dir)
        For Each p As Configuration.SettingsProperty In Settings.Properties
            Settings(p.Name) = ComponentModel.TypeDescriptor.GetConverter(p.PropertyType).ConvertFromInvariantString(CStr(p.DefaultValue))
        Next
        Module1.サンプル画像path = ""
        Main = 画像一括縮小.My.MyProject.Forms.Form画像一括copy
        Main.Show()
        Application.DoEvents()
        Timer1.Start()
    End Sub

    Friend ReadOnly Property Settings As 画像一括縮小.My.MySettings
        Get
            Return 画像一括縮小.My.MySettings.Default
        End Get
    End Property

    ''' <summary>
    ''' Once a dialog of type T is shown, act is done to it; each call answers one dialog, in turn.
    ''' </summary>
    Protected Sub WhenShown(Of T As Form)(act As Action(Of T))
        予定.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) act(CType(f, T))))
    End Sub

    ''' <summary>
    ''' Answers the next Form_MsgBox with OK/Yes (True) or Cancel/No (False) and keeps its text.
    ''' </summary>
    Protected Sub Answer(ParamArray oks() As Boolean)
        For Each ok As Boolean In oks
            WhenShown(Of Form_MsgBox)(Sub(m)
                                          Messages.Add(m.Text & ":" & m.TextboxMsg.Text)
                                          m.DialogResult = If(ok, DialogResult.OK, DialogResult.Cancel)
                                      End Sub)
        Next
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        待ち += 1
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If 予定.Count > 0 AndAlso f.Visible AndAlso f.Modal AndAlso f IsNot Main AndAlso 予定(0).Key.IsInstanceOfType(f) AndAlso 済み.Add(f) Then
                ' Once hidden, the form may be shown and answered again.
                AddHandler f.VisibleChanged, Sub() If f.Visible = False Then 済み.Remove(f)
                Dim act As Action(Of Form) = 予定(0).Value
                予定.RemoveAt(0)
                待ち = 0
                ' Run after this tick, so a dialog that act opens gets its answer too.
                f.BeginInvoke(New MethodInvoker(Sub()
                                                    Try
                                                        act(f)
                                                    Catch ex As Exception
                                                        予定外 &= ex.Message & " "
                                                        f.Close()
                                                    End Try
                                                End Sub))
                Exit For
            ElseIf 待ち > 250 AndAlso f.Modal Then
                ' A dialog that no answer waits for would hang the run: it is closed and reported.
                予定外 &= f.GetType().Name & ":" & f.Text & ":" & If(TryCast(f, Form_MsgBox)?.TextboxMsg.Text, "") & " "
                f.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    ''' <summary>
    ''' Starts part.exe as the README does, from a copy in Dir/app, with HOME in Dir.
    ''' </summary>
    Protected Function StartProgram(args As String) As Diagnostics.Process
        Dim exeDir As String = Path.GetDirectoryName(GetType(Form画像一括copy).Assembly.Location)
        Dim app As String = Directory.CreateDirectory(Path.Combine(Dir, "app")).FullName
        For Each f As String In Directory.GetFiles(exeDir, "*.dll").Concat(Directory.GetFiles(exeDir, "part.exe*"))
            File.Copy(f, Path.Combine(app, Path.GetFileName(f)), True)
        Next
        Dim psi As New Diagnostics.ProcessStartInfo("mono", """" & Path.Combine(app, "part.exe") & """ " & args) With {.UseShellExecute = False}
        psi.EnvironmentVariables("HOME") = Dir
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Diagnostics.Process.Start(psi)
    End Function

    ''' <summary>
    ''' Writes a w×h image of one colour in the given format.
    ''' </summary>
    Protected Function MakeImage(folder As String, name As String, w As Integer, h As Integer, format As Imaging.ImageFormat) As String
        Directory.CreateDirectory(folder)
        Dim p As String = Path.Combine(folder, name)
        Using bmp As New Bitmap(w, h), g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.SteelBlue)
            bmp.Save(p, format)
        End Using
        Return p
    End Function

    ''' <summary>
    ''' A click as the user gives it, also on labels, which have no PerformClick.
    ''' </summary>
    Protected Sub Click(c As Control)
        Raise(c, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' A key pressed while the form has focus.
    ''' </summary>
    Protected Sub Press(f As Form, key As Keys)
        Raise(f, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    Protected Sub Raise(c As Control, method As String, e As EventArgs)
        GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>
    ''' Lets the program's timers and pending messages run for a while.
    ''' </summary>
    Protected Sub Wait(ms As Integer)
        Dim t As Date = Now.AddMilliseconds(ms)
        Do While Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Timer1.Dispose()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Module1.FM_見本isOpen = False
        Module1.FM_見本Files_isOpen = False
        Directory.Delete(Dir, True)
        Assert.Empty(予定)
        Assert.Null(予定外)
    End Sub
End Class
