''' <summary>
''' 起動画面。Main が ProgramStartInit の間だけ表示し、初期化成功後に閉じる。
''' </summary>
Public Class frmStartup

End Class
