''' <summary>
''' Module2 の計算の規則。
''' </summary>
Public Class 計算の規則

    <Fact>
    Public Sub 自重計算は台形の面積にγcを掛け重心を求める()
        ' Module2 の例：天幅 0.5、底幅 1.5、壁高 3、γc 23 → Wc = 69、Yc = 1.25
        Dim 条件 As Class1.計算条件
        Dim 結果 As Class1.計算結果
        条件.擁壁形状.天幅 = 0.5
        条件.擁壁形状.底幅 = 1.5
        条件.擁壁形状.壁高 = 3
        条件.Con.γｃ = 23

        ' Wc = (0.5 + 1.5) / 2 × 3 × 23 = 69. For the centroid height, Yc = 3 / 3 × (1.5 + 2 ×
        ' 0.5) / (1.5 + 0.5) = 1.25. Hc is 0 because κh keeps the structure's zero default.
        Assert.True(自重計算(条件, 結果))
        Assert.Equal(69.0F, 結果.自重.Wc, 3)
        Assert.Equal(1.25F, 結果.自重.Yc, 3)
        Assert.Equal(0.0F, 結果.自重.Hc)
    End Sub

    <Fact>
    Public Sub 楔重量は面積と載荷幅から求め前の楔の載荷幅を残さない()
        ' Module2 の例：盛土なし、壁高 3、背Ｎ 0.3、ω = 45° → 面積 5.85、λ(0) = 3 + 0.9
        Dim 条件 As Class1.計算条件
        Dim 載荷幅 As Class1.載荷幅
        Dim L As Single
        条件.擁壁形状.壁高 = 3
        条件.擁壁形状.背Ｎ = 0.3
        条件.裏込土.γ = 18
        条件.上載荷重.qⅠ = 10
        条件.上載荷重.qⅢ = 10
        ' λ(2) is preset to 5 so the test can see that the call clears it.
        ReDim 載荷幅.λ(2)
        載荷幅.λ(2) = 5                                '前の楔の値

        Dim W As Single = 楔重量計算(条件, CSng(Math.PI / 4), 載荷幅, L, CSng(Math.Atan(0.3)), CSng(Math.PI / 2), 0)
        ' This is 5.85 × 18 + 3.9 × 10 = 105.3 + 39 = 144.3.
        Assert.Equal(5.85F * 18 + 3.9F * 10, W, 3)
        Assert.Equal(0.0F, 載荷幅.λ(2))
        ' The slip line from a 3 m wall at 45° has length 3 / sin 45° = 3√2 ≈ 4.243.
        Assert.Equal(CSng(3 * Math.Sqrt(2)), L, 4)
    End Sub

    <Fact>
    Public Sub 土圧計算の最大値はクーロン土圧に一致する()
        ' 鉛直な背面、水平な地表、c = 0、φ = 30°、常時の δ = 20° では Ka = 0.2973、P = γH²Ka/2 = 24.08
        Dim 条件 As Class1.計算条件
        Dim 結果 As Class1.計算結果
        条件.擁壁形状.壁高 = 3
        条件.擁壁形状.底幅 = 1.5
        条件.裏込土.γ = 18
        条件.裏込土.φ = 30

        Assert.True(土圧計算(条件, 結果))
        Dim Pmax As Single = 結果.主働土圧.楔土圧(結果.主働土圧.MaxIdx).P
        Assert.InRange(Pmax, 24.0F, 24.1F)
        ' π/9 is 20°, so this is the horizontal part P cos δ. Ya = H / 3 = 1.0, and Xa is the heel
        ' at B = 1.5.
        Assert.Equal(Pmax * Math.Cos(Math.PI / 9), 結果.主働土圧.Pah, 3)
        Assert.Equal(1.0F, 結果.主働土圧.Ya, 4)
        Assert.Equal(1.5F, 結果.主働土圧.Xa, 4)

        ' 地震時に φ が atan κh（κh = 0.2 で 11.3°）を下回っても、試行は 1° から 90° までに収まる
        条件.地震荷重.κh = 0.2
        条件.裏込土.φ = 10
        条件.裏込土.ｃ = 10
        Assert.True(土圧計算(条件, 結果))
        Assert.Equal(1.0F, CSng(結果.主働土圧.楔土圧(0).ω * 180 / Math.PI), 3)
        Assert.InRange(結果.主働土圧.楔土圧(結果.主働土圧.MaxIdx).P, 1.0F, 100.0F)
    End Sub

    <Fact>
    Public Sub 最大土圧が80度を超えると土圧解析表は90度の試行で終わる()
        ' φ = 75° では最大が 83° で、表は 75° から 90° の行まで。
        Dim 画面 As Form1 = 画面を開く()
        典型例を入力(画面)
        画面.φTxtBox.Text = "75"
        Assert.Null(ダイアログを閉じる(Sub() 画面.計算開始ToolStripMenuItem.PerformClick()))
        With 画面.土圧解析Table
            ' The first column holds the trial angle as a Short, hence 90S.
            Assert.Equal(90S, .Rows(.Rows.Count - 1)(0))
        End With
        Assert.Contains(画面.τm判定Lbl.Text, {"ＯＫ", "ＮＧ"})
    End Sub

    <Fact>
    Public Sub 転倒と支持力の許容値は地震時に広がり反力は三角形分布になる()
        ' ΣV = 80、B = 1.5、e = 0.3（B/6 と B/3 の間）、d = 0.45 → q1 = 2ΣV/(3d) = 118.5、q2 = 0
        Dim 条件 As Class1.計算条件
        Dim 結果 As Class1.計算結果
        条件.擁壁形状.底幅 = 1.5
        条件.支持地盤.ｑａ = 100
        条件.支持地盤.μ = 0.5
        結果.荷重集計.ΣV = 80
        結果.荷重集計.ΣH = 20
        結果.荷重集計.d = 0.45
        結果.荷重集計.e = 0.3

        判定結果表示(条件, 結果)
        Assert.Equal(118.5185F, 結果.安定結果.q1, 3)
        Assert.Equal(0.0F, 結果.安定結果.q2)
        Assert.Equal("ＮＧ", 既定の画面.転倒判定Lbl.Text)
        Assert.Equal("ＮＧ", 既定の画面.反力判定Lbl.Text)

        条件.地震荷重.κh = 0.15
        判定結果表示(条件, 結果)
        Assert.Equal("ＯＫ", 既定の画面.転倒判定Lbl.Text)
        ' The same q1 of 118.5 fails against qa = 100 in the ordinary case but passes once κh > 0.
        Assert.Equal("ＯＫ", 既定の画面.反力判定Lbl.Text)
        Assert.Equal("ＯＫ", 既定の画面.滑動判定Lbl.Text)           'Fs = 2.0 ≧ 1.2

        ' 合力が踵側（e < 0）なら踵からの距離 B − d = 0.45 で q2 = 118.5
        結果.荷重集計.d = 1.05
        結果.荷重集計.e = -0.3
        判定結果表示(条件, 結果)
        Assert.Equal(0.0F, 結果.安定結果.q1)
        Assert.Equal(118.5185F, 結果.安定結果.q2, 3)
    End Sub

    <Fact>
    Public Sub 付着力は平成11年指針では底幅全体に平成24年指針では有効幅に効く()
        Dim 条件 As Class1.計算条件
        Dim 結果 As Class1.計算結果
        条件.擁壁形状.底幅 = 1.5
        条件.支持地盤.μ = 0.5
        条件.支持地盤.Ｃb = 10
        結果.荷重集計.ΣV = 80
        結果.荷重集計.ΣH = 20
        結果.荷重集計.e = 0.2

        判定結果表示(条件, 結果)
        ' ΣV·μ = 80 × 0.5 = 40. With 指針 0 the bond term is Cb × B = 10 × 1.5 = 15.
        Assert.Equal((40 + 15) / 20.0F, 結果.安定結果.Fs, 4)
        条件.指針 = 1
        判定結果表示(条件, 結果)
        Assert.Equal((40 + 11) / 20.0F, 結果.安定結果.Fs, 4)      'Be = 1.5 − 2×0.2
        結果.荷重集計.e = -0.2
        判定結果表示(条件, 結果)
        Assert.Equal((40 + 11) / 20.0F, 結果.安定結果.Fs, 4)      '踵側でも Be = 1.5 − 2×0.2
    End Sub

    <Fact>
    Public Sub 引張側の縁応力度はσck_80で照査する()
        Dim 条件 As Class1.計算条件
        Dim 結果 As Class1.計算結果
        条件.Con.σck = 18
        結果.壁応力度.σc1 = 0.5
        結果.壁応力度.σc2 = -0.3

        応力判定結果表示(条件, 結果)
        Assert.Equal("許容引張応力度:σta=", 既定の画面.σc2a名Lbl.Text)
        ' σta = σck / 80 = 18 / 80 = 0.225. The tension of 0.3 exceeds it, so σc2 fails while the
        ' compressive σc1 of 0.5 passes.
        Assert.Equal("0.225", 既定の画面.σc2aLbl.Text)
        Assert.Equal("ＮＧ", 既定の画面.σc2判定Lbl.Text)
        Assert.Equal("ＯＫ", 既定の画面.σc1判定Lbl.Text)
    End Sub

End Class
