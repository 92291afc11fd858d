''' <summary>
''' Form1 の仕事（起動、土質・震度の選択、計算開始、新規・保存・開く、バージョン情報、終了）。
''' </summary>
Public Class 画面の仕事

    <Fact>
    Public Sub 起動すると選択肢と結果表ができ先頭が選ばれる()
        ' Opening the shared form and pressing New resets it. The first soil and ground types are
        ' then selected, so their standard values are already in the boxes.
        Dim 画面 As Form1 = 画面を開く()
        With 画面
            ' The list counts fixed here are what the other tests rely on, such as index 3 of the
            ' earthquake list being the last choice, 任意値.
            Assert.Equal(2, .指針CmbBox.Items.Count)
            Assert.Equal("任意値", .地震規模CmbBox.Items(.地震規模CmbBox.Items.Count - 1))
            Assert.Equal(3, .地盤種別CmbBox.Items.Count)
            Assert.Equal(3, .地域区分CmbBox.Items.Count)
            Assert.Equal(3, .土種別CmbBox.Items.Count)
            Assert.Equal(9, .地土種別CmbBox.Items.Count)
            Assert.Equal(7, .土圧解析Table.Columns.Count)
            Assert.Equal(7, .土圧解析DataGrdVw.Columns.Count)
            Assert.Equal(0, .地震規模CmbBox.SelectedIndex)
            Assert.Equal("礫質土", .土質名TxtBox.Text)
            Assert.Equal(20.0F, CSng(.γTxtBox.Text))
            Assert.Equal(35.0F, CSng(.φTxtBox.Text))
            Assert.Equal(1000.0F, CSng(.ｑａTxtBox.Text))
            ' No ground type fills μ, so it starts empty.
            Assert.Equal("", .μTxtBox.Text)
        End With
    End Sub

    <Fact>
    Public Sub 土の種別を選ぶと標準値が入る()
        Dim 画面 As Form1 = 画面を開く()
        With 画面
            .土種別CmbBox.SelectedIndex = 2
            Assert.Equal("粘性土(ただしwL<50%)", .土質名TxtBox.Text)
            Assert.Equal(18.0F, CSng(.γTxtBox.Text))
            Assert.Equal(25.0F, CSng(.φTxtBox.Text))
            .μTxtBox.Text = "0.6"
            .地土種別CmbBox.SelectedIndex = 6
            Assert.Equal("砂質地盤 中位なもの", .地土質名TxtBox.Text)
            Assert.Equal(200.0F, CSng(.ｑａTxtBox.Text))
            Assert.Equal("0.6", .μTxtBox.Text)
        End With
    End Sub

    <Fact>
    Public Sub 地震規模と地盤種別と地域区分から水平震度を求め任意値では入力を残す()
        Dim 画面 As Form1 = 画面を開く()
        With 画面
            .地震規模CmbBox.SelectedIndex = 1
            .地盤種別CmbBox.SelectedIndex = 1
            .地域区分CmbBox.SelectedIndex = 1
            Assert.Equal("0.13", .水平震度TxtBox.Text)    '0.85 × 0.15
            .地震規模CmbBox.SelectedIndex = 2
            .地盤種別CmbBox.SelectedIndex = 2
            .地域区分CmbBox.SelectedIndex = 2
            Assert.Equal("0.17", .水平震度TxtBox.Text)    '0.7 × 0.24
            .地震規模CmbBox.SelectedIndex = 3
            ' Once the arbitrary-value choice is made, changing the ground type must not overwrite
            ' the typed 0.25.
            .水平震度TxtBox.Text = "0.25"
            .地盤種別CmbBox.SelectedIndex = 0
            Assert.Equal("0.25", .水平震度TxtBox.Text)
            .地震規模CmbBox.SelectedIndex = 0
            ' Index 0 is the ordinary case, so κh drops back to zero.
            Assert.Equal("0.00", .水平震度TxtBox.Text)
        End With
    End Sub

    <Fact>
    Public Sub 計算開始で結果タブと断面図が埋まる()
        Dim 画面 As Form1 = 画面を開く()
        典型例を入力(画面)
        画面.計算ToolStripButton1.PerformClick()
        画面.条件TabCtr.SelectedIndex = 1
        With 画面
            ' For top 0.5, base 1.5, height 3 and front slope 0.3, the back offset is 1.5 − 0.5 −
            ' 0.9 = 0.1, and 0.1 / 3 gives 1:0.033.
            Assert.Equal("1:0.033", .背ＮLbl.Text)
            ' 69.000 is the trapezoid area (0.5 + 1.5) / 2 × 3 = 3 m² times a unit weight of 23.
            Assert.Equal("69.000", .荷重集計DataGrdVw.Rows(0).Cells(1).FormattedValue)
            Assert.Equal("69.000", .躯体重量Lbl.Text)
            Assert.True(.土圧解析Table.Rows.Count > 0)
            Assert.Equal(3, .荷重集計Table.Rows.Count)
            Assert.Equal(3, .応力荷重集計Table.Rows.Count)
            Assert.NotEqual("", .PamaxLbl.Text)
            ' These checks only require a verdict to be set. They do not say which one, so
            ' changing the limits will not break this test.
            Assert.Contains(.転倒判定Lbl.Text, {"ＯＫ", "ＮＧ"})
            Assert.Contains(.滑動判定Lbl.Text, {"ＯＫ", "ＮＧ"})
            Assert.Contains(.反力判定Lbl.Text, {"ＯＫ", "ＮＧ"})
            Assert.Contains(.τm判定Lbl.Text, {"ＯＫ", "ＮＧ"})
            Assert.NotNull(.図形描画PictBox.Image)
        End With
    End Sub

    <Fact>
    Public Sub 必須の欄が空ならメッセージを出して計算しない()
        Dim 画面 As Form1 = 画面を開く()
        典型例を入力(画面)
        画面.天幅TxtBox.Text = ""
        ' A non-null title means some form opened during the click. The two checks after it show
        ' the calculation never ran.
        Assert.NotNull(ダイアログを閉じる(Sub() 画面.計算開始ToolStripMenuItem.PerformClick()))
        Assert.Equal("", 画面.躯体重量Lbl.Text)
        Assert.Equal(0, 画面.荷重集計Table.Rows.Count)
    End Sub

    <Fact>
    Public Sub 負の水平震度は入力した値で断り正しい値にすれば計算する()
        Dim 画面 As Form1 = 画面を開く()
        Try
            典型例を入力(画面)
            画面.地震規模CmbBox.SelectedIndex = 3                 '任意値
            画面.水平震度TxtBox.Text = "-0.1"
            Assert.NotNull(ダイアログを閉じる(Sub() 画面.計算開始ToolStripMenuItem.PerformClick()))
            Assert.Equal("", 画面.躯体重量Lbl.Text)
            画面.水平震度TxtBox.Text = "0.2"
            ' Once κh is corrected, no form opens, and the weight label is filled.
            Assert.Null(ダイアログを閉じる(Sub() 画面.計算開始ToolStripMenuItem.PerformClick()))
            Assert.Equal("69.000", 画面.躯体重量Lbl.Text)
        Finally
            ' 失敗しても負の κh を残さない（残ると後のテストの計算開始がメッセージで止まる）。次は新しい既定の画面を使う。
            画面.Close()
        End Try
    End Sub

    <Fact>
    Public Sub 保存して新規にし開き直すと同じ入力に戻る()
        Dim 画面 As Form1 = 画面を開く()
        Dim ファイル As String = IO.Path.GetTempFileName()
        典型例を入力(画面)
        画面.地震規模CmbBox.SelectedIndex = 1
        画面.ファイル名 = ファイル
        画面.保存ToolStripMenuItem1.PerformClick()

        画面.新規ToolStripMenuItem1.PerformClick()
        Assert.Equal("", 画面.天幅TxtBox.Text)
        Assert.Null(画面.ファイル名)

        Assert.True(画面.ファイル読込(ファイル, 1))
        With 画面
            Assert.Equal("試験擁壁", .擁壁名TxtBox.Text)
            Assert.Equal(1, .土種別CmbBox.SelectedIndex)
            Assert.Equal("砂質地盤 中位なもの", .地土質名TxtBox.Text)
            Assert.Equal(0.5F, CSng(.μTxtBox.Text))
            Assert.Equal(0.5F, CSng(.天幅TxtBox.Text))
            Assert.Equal(1.5F, CSng(.底幅TxtBox.Text))
            Assert.Equal(3.0F, CSng(.壁高TxtBox.Text))
            ' NumericUpDown.Value is a Decimal, hence the D suffix.
            Assert.Equal(0.3D, .前ＮNumUpDwn.Value)
            Assert.Equal(1, .地震規模CmbBox.SelectedIndex)
            Assert.Equal("0.12", .水平震度TxtBox.Text)
            Assert.Equal(ファイル, .ファイル名)
        End With
        IO.File.Delete(ファイル)
    End Sub

    <Fact>
    Public Sub バージョン情報を開く()
        Dim 画面 As Form1 = 画面を開く()
        Assert.Equal("バージョン情報", ダイアログを閉じる(Sub() 画面.バージョン情報ToolStripMenuItem.PerformClick()))
    End Sub

    <Fact>
    Public Sub 終了で画面を閉じる()
        ' A separate instance is used because the exit button disposes this form, and the default
        ' Form1 that every other test shares must stay open.
        Dim 画面 As New Form1
        画面.Show()
        画面.終了ToolStrpBtn.PerformClick()
        Assert.True(画面.IsDisposed)
    End Sub

End Class
