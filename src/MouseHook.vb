'マウスフック（Form1 は作るだけで、まだ何も使っていません）
Public Class MouseHook
End Class
