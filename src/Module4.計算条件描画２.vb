' Prints one section of the calculation conditions. It draws the seismic-load rows, using text
' from the main form's combo boxes and values from 計算条件, then the shape image from the form's
' picture box scaled to fit, then a reference list selected by 計算条件.指針. Each text row moves 座標.Y
' down by the 11-point font height plus 15, while the headings of sections 7 and 8 sit at fixed
' offsets below the top margin. The earlier rows therefore have to fit above those headings.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing

Partial Module Module4

    ''' <summary>
    ''' Neither ByRef parameter is reassigned here. e supplies the margins and the Graphics that
    ''' everything is drawn on.
    ''' </summary>
    Private Sub 計算条件描画２(ByRef 計算条件 As Class1.計算条件, ByRef e As PrintPageEventArgs)

        Dim 座標 As New Point
        Dim フォント2 As New Font("ＭＳ　ゴシック", 14)
        Dim フォント3 As New Font("ＭＳ　ゴシック", 11)
        Dim 文字位置 As New StringFormat
        Dim 倍率 As Single
        Dim 幅 As Single
        Dim 高さ As Single

        文字位置.Alignment = StringAlignment.Near


        座標.X = e.PageSettings.Margins.Left + 39.37008F
        座標.Y = e.PageSettings.Margins.Top
        e.Graphics.DrawString("６）地震荷重", フォント2, Brushes.Black, 座標, 文字位置)

        座標.X = e.PageSettings.Margins.Left + 59.055115F
        座標.Y = 座標.Y + フォント3.GetHeight + 15.0F
        e.Graphics.DrawString("地　震　規　模", フォント3, Brushes.Black, 座標, 文字位置)

        Dim 地震規模 As String
        地震規模 = Form1.地震規模CmbBox.Text
        座標.X = e.PageSettings.Margins.Left + 255.9055F
        e.Graphics.DrawString(地震規模, フォント3, Brushes.Black, 座標, 文字位置)


        座標.X = e.PageSettings.Margins.Left + 59.055115F
        座標.Y = 座標.Y + フォント3.GetHeight + 15.0F
        e.Graphics.DrawString("地　盤　種　別", フォント3, Brushes.Black, 座標, 文字位置)

        Dim 地盤種別 As String
        ' When the last seismic-scale combo item is selected, the ground type is printed as
        ' asterisks instead of the combo text.
        If 計算条件.地震荷重.地震規模 = Form1.地震規模CmbBox.Items.Count - 1 Then
            地盤種別 = "************"
        Else
            地盤種別 = Form1.地盤種別CmbBox.Text
        End If

        座標.X = e.PageSettings.Margins.Left + 255.9055F
        e.Graphics.DrawString(地盤種別, フォント3, Brushes.Black, 座標, 文字位置)


        座標.X = e.PageSettings.Margins.Left + 59.055115F
        座標.Y = 座標.Y + フォント3.GetHeight + 15.0F
        e.Graphics.DrawString("地　域　区　分", フォント3, Brushes.Black, 座標, 文字位置)

        Dim 地域区分 As String
        ' The same last-item rule masks the region class.
        If 計算条件.地震荷重.地震規模 = Form1.地震規模CmbBox.Items.Count - 1 Then
            地域区分 = "************"
        Else
            地域区分 = Form1.地域区分CmbBox.Text
        End If

        座標.X = e.PageSettings.Margins.Left + 255.9055F
        e.Graphics.DrawString(地域区分, フォント3, Brushes.Black, 座標, 文字位置)

        座標.X = e.PageSettings.Margins.Left + 59.055115F
        座標.Y = 座標.Y + フォント3.GetHeight + 15.0F
        e.Graphics.DrawString("設計水平震度：κh", フォント3, Brushes.Black, 座標, 文字位置)


        文字位置.Alignment = StringAlignment.Far
        座標.X = e.PageSettings.Margins.Left + 295.27557F
        e.Graphics.DrawString(Format(計算条件.地震荷重.κh, "0.00"), フォント3, Brushes.Black, 座標, 文字位置)

        文字位置.Alignment = StringAlignment.Near
        座標.X = e.PageSettings.Margins.Left + 39.37008F
        座標.Y = e.PageSettings.Margins.Top + 196.85039F
        e.Graphics.DrawString("７）形状", フォント2, Brushes.Black, 座標, 文字位置)

        座標.X = e.PageSettings.Margins.Left + 39.37008F
        座標.Y = e.PageSettings.Margins.Top + 236.22046F
        Dim 比率１ As Single
        比率１ = 計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ + 計算条件.擁壁形状.天幅 + 計算条件.擁壁形状.平坦 + 計算条件.擁壁形状.盛高 * 計算条件.擁壁形状.盛Ｎ
        If 比率１ < 計算条件.擁壁形状.底幅 Then
            比率１ = 計算条件.擁壁形状.底幅
        End If

        Dim 比率 As Single
        比率 = 計算条件.擁壁形状.盛高 + 計算条件.擁壁形状.壁高
        ' If the extent exceeds the total height, the scale maps 図形右端座標 onto the margin width.
        ' Otherwise the printed height is fixed, so a 400-high image gets 倍率 = 551.1811 / 400 ≈
        ' 1.378, and the same factor applied to width keeps the aspect ratio.
        If 比率１ > 比率 Then
            倍率 = e.MarginBounds.Width / 図形右端座標
        Else
            高さ = 551.1811F
            倍率 = 高さ / Form1.図形描画PictBox.Image.Height
        End If

        幅 = Form1.図形描画PictBox.Image.Width * 倍率
        高さ = Form1.図形描画PictBox.Image.Height * 倍率
        e.Graphics.DrawImage(Form1.図形描画PictBox.Image, 座標.X, 座標.Y, 幅, 高さ)

        座標.X = e.PageSettings.Margins.Left + 39.37008F
        座標.Y = e.PageSettings.Margins.Top + 787.40155F
        e.Graphics.DrawString("８）参考文献", フォント2, Brushes.Black, 座標, 文字位置)

        座標.X = e.PageSettings.Margins.Left + 59.055115F
        座標.Y = 座標.Y + フォント3.GetHeight + 15.0F
        ' When 指針 is 0, two reference lines are printed, one per check. Any other value prints a
        ' single line.
        If 計算条件.指針 = 0 Then
            e.Graphics.DrawString("平成１１年３月　道路土工擁壁工指針　日本道路協会　【擁壁の安定性の照査】", フォント3, Brushes.Black, 座標, 文字位置)

            座標.X = e.PageSettings.Margins.Left + 59.055115F
            座標.Y = 座標.Y + フォント3.GetHeight + 15.0F
            e.Graphics.DrawString("平成２４年７月　道路土工擁壁工指針　日本道路協会　【部材の安全性の照査】", フォント3, Brushes.Black, 座標, 文字位置)
        Else
            e.Graphics.DrawString("平成２４年７月　道路土工擁壁工指針　日本道路協会", フォント3, Brushes.Black, 座標, 文字位置)
        End If


        座標.X = e.PageSettings.Margins.Left + 59.055115F
        座標.Y = 座標.Y + フォント3.GetHeight + 15.0F
        e.Graphics.DrawString("擁壁の設計法と計算例　理工図書（右城　猛　著）", フォント3, Brushes.Black, 座標, 文字位置)


        フォント2.Dispose()
        フォント3.Dispose()
        文字位置.Dispose()


    End Sub


End Module
