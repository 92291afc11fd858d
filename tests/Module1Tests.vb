''' <summary>
''' Module1 の旧形式ファイルの読み込み。
''' </summary>
Public Class 旧形式の読込み

    <Fact>
    Public Sub 旧形式は載荷重を盛土の有無で振り分け地震荷重や名称が無ければσckを18とする()
        Dim ファイル As String = IO.Path.GetTempFileName()
        For Each 盛高 As Single In {0.0F, 1.0F}
            ' Each record goes out in BinaryWriter's own layout: a Short index, length-prefixed
            ' strings and 4-byte Singles, in the old file order.
            Using 書込み As New IO.BinaryWriter(IO.File.Create(ファイル))
                書込み.Write(CShort(1)) : 書込み.Write("砂質土") : 書込み.Write(19.0F) : 書込み.Write(30.0F) : 書込み.Write(0.0F)
                書込み.Write(CShort(6)) : 書込み.Write("砂質地盤") : 書込み.Write(200.0F) : 書込み.Write(0.5F) : 書込み.Write(0.0F)
                書込み.Write(0.5F) : 書込み.Write(1.5F) : 書込み.Write(3.0F) : 書込み.Write(0.3F) : 書込み.Write(0.0333F)
                書込み.Write(盛高) : 書込み.Write(1.5F)
                書込み.Write(10.0F)                               '載荷重
                書込み.Write(23.0F)                               'γc
                If 盛高 = 0 Then 書込み.Write("旧擁壁")             '盛土ありの方は γc で終わる
            End Using
            Dim 条件 As Class1.計算条件
            ' The file carries no earthquake data, so σck must come from the reader's default of
            ' 18.
            Assert.True(BinaryRead(条件, ファイル, 2))
            Assert.Equal(If(盛高 = 0, "旧擁壁", Nothing), 条件.擁壁名称)
            Assert.Equal(18.0F, 条件.Con.σck)
            Assert.Equal(23.0F, 条件.Con.γｃ)
            ' The same load of 10 goes to qⅠ when there is no embankment (盛高 0) and to qⅢ when 盛高
            ' is 1. The other field stays 0.
            Assert.Equal(If(盛高 = 0, 10.0F, 0.0F), 条件.上載荷重.qⅠ)
            Assert.Equal(If(盛高 = 0, 0.0F, 10.0F), 条件.上載荷重.qⅢ)
        Next
        IO.File.Delete(ファイル)
    End Sub

End Class
