Imports System.Reflection

''' <summary>
''' 計算書の印刷（Module4.PrintDocSet）。プリンターは使わず、画像の Graphics に描く。
''' </summary>
Public Class 計算書の印刷

    ''' <summary>
    ''' 計算開始の後、14 ページを一枚の画像に順に描き、ページごとに 確認(ページ, 紙, e) を呼ぶ。
    ''' </summary>
    Private Sub 計算して計算書を描く(ByVal 画面 As Form1, ByVal 確認 As Action(Of Integer, Bitmap, Printing.PrintPageEventArgs))
        画面.計算ToolStripButton1.PerformClick()
        ' PrintDocument1.PrintPage と同じく、画面の 計算条件 と 計算結果 を渡す。
        Dim 非公開 As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        ' The calculated inputs and results live in private fields of Form1, so reflection reads
        ' them.
        Dim 条件 As Class1.計算条件 = GetType(Form1).GetField("計算条件", 非公開).GetValue(画面)
        Dim 結果 As Class1.計算結果 = GetType(Form1).GetField("計算結果", 非公開).GetValue(画面)

        ' 850 × 1100 is a letter page in hundredths of an inch. The margin rectangle gives 1-inch
        ' margins, matching the default PageSettings margins that Module4 reads.
        Using 紙 As New Bitmap(850, 1100), g As Graphics = Graphics.FromImage(紙)
            For ページ As Integer = 1 To 14
                ' The page is cleared each time so pixel checks see only the current page.
                g.Clear(Color.White)
                Dim e As New Printing.PrintPageEventArgs(g, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), New Printing.PageSettings)
                ' No page number is passed, so PrintDocSet picks the page from state it keeps
                ' between calls. This loop relies on each call drawing the next page.
                PrintDocSet(条件, 結果, 画面.PrintDocument1, e)
                確認(ページ, 紙, e)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub 計算の後で計算書の14ページを描き14ページ目で終わる()
        Dim 画面 As Form1 = 画面を開く()
        典型例を入力(画面)
        ' ページの Graphics は印刷する側のもの。描いた後も次のページで使えること。
        計算して計算書を描く(画面, Sub(ページ, 紙, e) Assert.Equal(ページ < 14, e.HasMorePages))
    End Sub

    <Fact>
    Public Sub 盛土の無い横長の擁壁も3ページ目に形状と参考文献を描く()
        Dim 画面 As Form1 = 画面を開く()
        典型例を入力(画面)
        画面.壁高TxtBox.Text = "1"
        計算して計算書を描く(画面, Sub(ページ, 紙, e)
                               If ページ <> 3 Then Exit Sub
                               ' 形状の図は余白の上から 60 mm、参考文献は 200 mm の所から描く。
                               Assert.True(黒い画素がある(紙, New Rectangle(100, 100 + 240, 650, 150)))
                               Assert.True(黒い画素がある(紙, New Rectangle(100, 100 + 787, 650, 40)))
                           End Sub)
    End Sub

    <Fact>
    Public Sub 低く前勾配の大きい擁壁も12ページ目の図を右の余白の内に描く()
        Dim 画面 As Form1 = 画面を開く()
        典型例を入力(画面)
        画面.壁高TxtBox.Text = "1"
        画面.前ＮNumUpDwn.Value = 1D
        計算して計算書を描く(画面, Sub(ページ, 紙, e)
                               ' 図は余白の上から 80 ～ 500 の間。その右の余白に線が出ないこと。
                               If ページ = 12 Then Assert.False(黒い画素がある(紙, New Rectangle(e.MarginBounds.Right + 3, 180, 90, 420)))
                           End Sub)
    End Sub

    <Fact>
    Public Sub 粘着高の式のtanの文字はφ_2の分数線にかからない()
        Dim 画面 As Form1 = 画面を開く()
        典型例を入力(画面)
        計算して計算書を描く(画面, Sub(ページ, 紙, e)
                               If ページ <> 6 Then Exit Sub
                               ' φ/2 の分数線は余白の左から 334.6 ～ 374.0。その行で線の手前 10 単位に文字が無いこと。
                               For y As Integer = 600 To 1000
                                   ' A row is taken as the φ/2 fraction bar when it is dark at 440
                                   ' to 470 but clear at 480 to 490. The box just left of the bar,
                                   ' 8 units above and below, must then be blank.
                                   If 黒い画素がある(紙, New Rectangle(100 + 340, y, 30, 1)) AndAlso Not 黒い画素がある(紙, New Rectangle(100 + 380, y, 10, 1)) Then
                                       Assert.False(黒い画素がある(紙, New Rectangle(100 + 324, y - 8, 10, 16)))
                                       Exit Sub
                                   End If
                               Next
                               ' This is reached only when no row between 600 and 1000 looked like
                               ' the bar.
                               Assert.True(False, "φ/2 の分数線が無い")
                           End Sub)
    End Sub

    <Fact>
    Public Sub 途中で取り消した印刷の後も次の印刷は表紙から14ページ()
        Dim 画面 As Form1 = 画面を開く()
        典型例を入力(画面)
        画面.計算ToolStripButton1.PerformClick()
        Dim ページ数 As Integer = 0
        Dim 取り消す As Boolean = True
        Dim 数える As Printing.PrintPageEventHandler = Sub(s, e)
                                                      ページ数 += 1
                                                      ' Setting Cancel on page 3 ends the first job early.
                                                      ' The second job must still count 14 pages, showing
                                                      ' that the page counter restarts from the cover.
                                                      If 取り消す AndAlso ページ数 = 3 Then e.Cancel = True
                                                  End Sub
        AddHandler 画面.PrintDocument1.PrintPage, 数える
        Try
            画面.PrintDocument1.PrintController = New Printing.PreviewPrintController
            画面.PrintDocument1.Print()
            Assert.Equal(3, ページ数)
            ページ数 = 0
            取り消す = False
            画面.PrintDocument1.Print()
            Assert.Equal(14, ページ数)
        Finally
            ' The handler is removed so the shared default form does not keep counting in later
            ' tests.
            RemoveHandler 画面.PrintDocument1.PrintPage, 数える
        End Try
    End Sub

    Private Function 黒い画素がある(ByVal 紙 As Bitmap, ByVal 範囲 As Rectangle) As Boolean
        For y As Integer = 範囲.Top To 範囲.Bottom - 1
            For x As Integer = 範囲.Left To 範囲.Right - 1
                ' Pure blue or red from the verdict colours has a brightness of exactly 0.5, so it
                ' does not count; only darker pixels such as black text and lines do.
                If 紙.GetPixel(x, y).GetBrightness() < 0.5 Then Return True
            Next
        Next
        Return False
    End Function

End Class
