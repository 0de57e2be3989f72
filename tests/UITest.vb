''' <summary>
''' Base of the tests: the main window as the program starts it (its default instance, settings at
''' their defaults), a fresh folder for each test, and answers for the dialogs a job opens.
''' </summary>
Public MustInherit Class UITest
    Implements IDisposable

    Protected ReadOnly Main As Form画像一括copy
    Protected ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "gacopy_" & Guid.NewGuid().ToString("N"))
    Protected ReadOnly Messages As New List(Of String)
    Private ReadOnly 予定 As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly 済み As New HashSet(Of Form)
    Private WithEvents Timer1 As New Timer With {.Interval = 20}

    Protected Sub New()
        Directory.CreateDirectory(Dir)
        For Each p As Configuration.SettingsProperty In Settings.Properties
            Settings(p.Name) = ComponentModel.TypeDescriptor.GetConverter(p.PropertyType).ConvertFromInvariantString(CStr(p.DefaultValue))
        Next
        Module1.サンプル画像path = ""
        Main = 画像一括縮小.My.MyProject.Forms.Form画像一括copy
        Main.Show()
        Application.DoEvents()
    End Sub

    Friend ReadOnly Property Settings As 画像一括縮小.My.MySettings
        Get
            Return 画像一括縮小.My.MySettings.Default
        End Get
    End Property

    ''' <summary>
    ''' Once a form of type T is shown, act is done to it; each call answers one form, in turn.
    ''' </summary>
    Protected Sub WhenShown(Of T As Form)(act As Action(Of T))
        予定.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) act(CType(f, T))))
        Timer1.Start()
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
        If 予定.Count = 0 Then Exit Sub
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Visible AndAlso f.GetType() Is 予定(0).Key AndAlso 済み.Add(f) Then
                Dim act As Action(Of Form) = 予定(0).Value
                予定.RemoveAt(0)
                act(f)
                Exit For
            End If
        Next
    End Sub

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

    Public Sub Dispose() Implements IDisposable.Dispose
        Timer1.Dispose()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Module1.FM_見本isOpen = False
        Module1.FM_見本Files_isOpen = False
        Directory.Delete(Dir, True)
        Assert.Empty(予定)
    End Sub
End Class
