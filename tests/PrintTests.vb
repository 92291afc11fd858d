Imports System.Reflection

''' <summary>
''' 計算書の印刷（Module4.PirntDocSet）。プリンターは使わず、画像の Graphics に描く。
''' </summary>
Public Class 計算書の印刷

    <Fact>
    Public Sub 計算の後で計算書の14ページを描き14ページ目で終わる()
        Dim 画面 As Form1 = 画面を開く()
        典型例を入力(画面)
        画面.計算ToolStripButton1.PerformClick()
        ' PrintDocument1.PrintPage と同じく、画面の 計算条件 と 計算結果 を渡す。
        Dim 非公開 As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim 条件 As Class1.計算条件 = GetType(Form1).GetField("計算条件", 非公開).GetValue(画面)
        Dim 結果 As Class1.計算結果 = GetType(Form1).GetField("計算結果", 非公開).GetValue(画面)

        Using 紙 As New Bitmap(850, 1100), g As Graphics = Graphics.FromImage(紙)
            For ページ As Integer = 1 To 14
                Dim e As New Printing.PrintPageEventArgs(g, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), New Printing.PageSettings)
                PirntDocSet(条件, 結果, 画面.PrintDocument1, e)
                Assert.Equal(ページ < 14, e.HasMorePages)
                ' ページの Graphics は印刷する側のもの。描いた後も使えること。
                g.Clear(Color.White)
            Next
        End Using
    End Sub

End Class
