''' <summary>
''' Module2 の計算の規則。
''' </summary>
Public Class 計算の規則

    <Fact>
    Public Sub 自重計算は台形の面積にγcを掛け重心を求める()
        ' Module2 の例：天幅 0.5、底幅 1.5、璧高 3、γc 23 → Wc = 69、Yc = 1.25
        Dim 条件 As Class1.計算条件
        Dim 結果 As Class1.計算結果
        条件.擁壁形状.天幅 = 0.5
        条件.擁壁形状.底幅 = 1.5
        条件.擁壁形状.璧高 = 3
        条件.Con.γｃ = 23

        Assert.True(自重計算(条件, 結果))
        Assert.Equal(69.0F, 結果.自重.Wc, 3)
        Assert.Equal(1.25F, 結果.自重.Yc, 3)
        Assert.Equal(0.0F, 結果.自重.Hc)
    End Sub

End Class
