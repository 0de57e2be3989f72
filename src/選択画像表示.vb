''' <summary>
''' true:開く
''' </summary>
Public Delegate Function 選択画像表示(path As String) As Boolean
