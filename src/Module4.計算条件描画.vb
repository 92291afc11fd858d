' Prints the "calculation conditions" section of a report page onto the graphics of a
' PrintPageEventArgs. It covers wall shape, backfill soil, bearing ground, concrete and surcharge
' loads, all read from a Class1.計算条件 value. A single Point p walks down the page from the top
' margin, and each heading or row moves p.Y down by a font height plus a fixed gap. Rows must
' therefore be drawn in order, and a skipped row leaves no blank space. One StringFormat is shared
' by every row, and its Alignment switches between Near for labels and units and Far for
' right-aligned values, so each row depends on the alignment left by the row before it.
Imports 重力式擁壁.Class1

Partial Module Module4

    ''' <summary>
    ''' Only reads 計算条件 and draws into e.Graphics; nothing is returned. All X and Y positions are
    ''' offsets from e.PageSettings.Margins, whose values are in hundredths of an inch.
    ''' </summary>
    Private Sub 計算条件描画(ByRef 計算条件 As Class1.計算条件, ByRef e As System.Drawing.Printing.PrintPageEventArgs)

        ' p has Integer coordinates, so each Single position assigned below is rounded to a whole
        ' unit when stored.
        Dim p As Point = New Point
        '鉛筆
        '文字設定
        Dim fnt16 As New Font("ＭＳ　ゴシック", 16)
        Dim fnt14 As New Font("ＭＳ　ゴシック", 14)
        Dim fnt11 As New Font("ＭＳ　ゴシック", 11)
        'String型変数の出力方法を指定するためのオブジェクトを作成
        Dim sf As New StringFormat
        '文字をどのように出力するかを指定
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Near
        ' The section title starts exactly at the top-left margin corner.
        p.X = e.PageSettings.Margins.Left
        p.Y = e.PageSettings.Margins.Top

        e.Graphics.DrawString("§１．計算条件", fnt16, Brushes.Black, p, sf)

        ' Headings are indented 100 * 0.3937008 ≈ 39.4 units from the left margin. Because
        ' 0.3937008 is 1/2.54, the factor turns tenths of a millimetre into hundredths of an inch,
        ' so this indent is 10 mm. The later columns at 150, 650, 750 and 800 follow the same
        ' scale: 15, 65, 75 and 80 mm.
        p.X = e.PageSettings.Margins.Left + 100 * 0.3937008F
        ' The first heading is placed one 14-point line height plus 25 units below the top margin,
        ' measured from the margin rather than from the title's own height.
        p.Y = e.PageSettings.Margins.Top + fnt14.GetHeight + 100 * 0.25F
        e.Graphics.DrawString("１）形　状", fnt14, Brushes.Black, p, sf)

        p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
        ' Each data row moves down by one 11-point line height plus 15 units, and this same step
        ' repeats for every row below.
        p.Y = p.Y + fnt11.GetHeight + 15
        e.Graphics.DrawString("天　端　幅 ：Ａ", fnt11, Brushes.Black, p, sf)
        ' Values are right-aligned, so with Far alignment the string ends at the 75 mm column.
        ' Decimal points then line up whatever the digit count, e.g. 1.500 and 12.500 end at the
        ' same edge.
        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 750 * 0.3937008F
        e.Graphics.DrawString(Format(計算条件.擁壁形状.天幅, "#,##0.000"), fnt11, Brushes.Black, p, sf)
        ' Alignment must return to Near before the unit and the next label, which start at their X
        ' rather than end there.
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 800 * 0.3937008F
        e.Graphics.DrawString("m", fnt11, Brushes.Black, p, sf)
        p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
        p.Y = p.Y + fnt11.GetHeight + 15
        e.Graphics.DrawString("擁　壁　高 ：Ｈ", fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 750 * 0.3937008F
        e.Graphics.DrawString(Format(計算条件.擁壁形状.壁高, "#,##0.000"), fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 800 * 0.3937008F
        e.Graphics.DrawString("m", fnt11, Brushes.Black, p, sf)
        p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
        p.Y = p.Y + fnt11.GetHeight + 15
        e.Graphics.DrawString("底　盤　幅 ：Ｂ", fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 750 * 0.3937008F
        e.Graphics.DrawString(Format(計算条件.擁壁形状.底幅, "#,##0.000"), fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 800 * 0.3937008F
        e.Graphics.DrawString("m", fnt11, Brushes.Black, p, sf)
        p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
        p.Y = p.Y + fnt11.GetHeight + 15
        e.Graphics.DrawString("擁壁前面勾配 ：ｎ", fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 750 * 0.3937008F
        ' Slopes are printed as a ratio 1:n with three decimals and with no unit column.
        e.Graphics.DrawString("1:" & Format(計算条件.擁壁形状.前Ｎ, "0.000"), fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
        p.Y = p.Y + fnt11.GetHeight + 15
        e.Graphics.DrawString("擁壁背面勾配 ：ｍ", fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 750 * 0.3937008F
        e.Graphics.DrawString("1:" & Format(計算条件.擁壁形状.背Ｎ, "0.000"), fnt11, Brushes.Black, p, sf)
        ' The horizontal-part row appears only when 平坦 is positive. A zero or negative value omits
        ' it, and the rows below move up by one step.
        If 0 < 計算条件.擁壁形状.平坦 Then
            sf.Alignment = StringAlignment.Near
            p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
            p.Y = p.Y + fnt11.GetHeight + 15
            e.Graphics.DrawString("水　平　部", fnt11, Brushes.Black, p, sf)
            sf.Alignment = StringAlignment.Far
            p.X = e.PageSettings.Margins.Left + 750 * 0.3937008F
            e.Graphics.DrawString(Format(計算条件.擁壁形状.平坦, "#,##0.000"), fnt11, Brushes.Black, p, sf)
            sf.Alignment = StringAlignment.Near
            p.X = e.PageSettings.Margins.Left + 800 * 0.3937008F
            e.Graphics.DrawString("m", fnt11, Brushes.Black, p, sf)
        End If
        ' This reset is needed because, when the horizontal-part row is skipped, alignment is
        ' still Far from the rear-slope value. A label drawn with Far would end at its X instead
        ' of starting there.
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
        p.Y = p.Y + fnt11.GetHeight + 15
        e.Graphics.DrawString("盛　土　高 ：Ｈｏ", fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 750 * 0.3937008F
        e.Graphics.DrawString(Format(計算条件.擁壁形状.盛高, "#,##0.000"), fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 800 * 0.3937008F
        e.Graphics.DrawString("m", fnt11, Brushes.Black, p, sf)
        p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
        p.Y = p.Y + fnt11.GetHeight + 15
        e.Graphics.DrawString("盛土面勾配", fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 750 * 0.3937008F
        e.Graphics.DrawString("1:" & Format(計算条件.擁壁形状.盛Ｎ, "0.000"), fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 100 * 0.3937008F
        ' Section headings move down by a 14-point line height plus 25 units, a larger gap than
        ' the one between rows.
        p.Y = p.Y + fnt14.GetHeight + 100 * 0.25F
        e.Graphics.DrawString("２）裏込め土", fnt14, Brushes.Black, p, sf)
        p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
        p.Y = p.Y + fnt11.GetHeight + 15
        e.Graphics.DrawString("土質名称", fnt11, Brushes.Black, p, sf)
        p.X = e.PageSettings.Margins.Left + 650 * 0.3937008F
        ' The soil name is drawn as given, left-aligned at the 65 mm column with no unit, so a
        ' long name simply runs further right.
        e.Graphics.DrawString(計算条件.裏込土.土質名, fnt11, Brushes.Black, p, sf)
        p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
        p.Y = p.Y + fnt11.GetHeight + 15
        e.Graphics.DrawString("単位体積重量 :γ", fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 750 * 0.3937008F
        e.Graphics.DrawString(Format(計算条件.裏込土.γ, "#,##0.000"), fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 800 * 0.3937008F
        e.Graphics.DrawString("kN/m3", fnt11, Brushes.Black, p, sf)
        p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
        p.Y = p.Y + fnt11.GetHeight + 15
        e.Graphics.DrawString("せん断抵抗角 ：φ", fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 750 * 0.3937008F
        e.Graphics.DrawString(Format(計算条件.裏込土.φ, "#,##0.000"), fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 800 * 0.3937008F
        e.Graphics.DrawString("°", fnt11, Brushes.Black, p, sf)
        p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
        p.Y = p.Y + fnt11.GetHeight + 15
        e.Graphics.DrawString("粘　着　力 ：ｃ", fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 750 * 0.3937008F
        e.Graphics.DrawString(Format(計算条件.裏込土.ｃ, "#,##0.000"), fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 800 * 0.3937008F
        e.Graphics.DrawString("kN/m2", fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 100 * 0.3937008F
        p.Y = p.Y + fnt14.GetHeight + 100 * 0.25F
        e.Graphics.DrawString("３）支持地盤", fnt14, Brushes.Black, p, sf)
        p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
        p.Y = p.Y + fnt11.GetHeight + 15
        e.Graphics.DrawString("土質名称", fnt11, Brushes.Black, p, sf)
        p.X = e.PageSettings.Margins.Left + 650 * 0.3937008F
        e.Graphics.DrawString(計算条件.支持地盤.土質名, fnt11, Brushes.Black, p, sf)
        p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
        p.Y = p.Y + fnt11.GetHeight + 15
        e.Graphics.DrawString("許容支持力 ：ｑａ", fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 750 * 0.3937008F
        e.Graphics.DrawString(Format(計算条件.支持地盤.ｑａ, "#,##0.000"), fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 800 * 0.3937008F
        e.Graphics.DrawString("kN/m2", fnt11, Brushes.Black, p, sf)
        p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
        p.Y = p.Y + fnt11.GetHeight + 15
        e.Graphics.DrawString("摩擦係数 ：μ", fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 750 * 0.3937008F
        ' The friction coefficient has no unit, so nothing is drawn at the unit column.
        e.Graphics.DrawString(Format(計算条件.支持地盤.μ, "0.000"), fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
        p.Y = p.Y + fnt11.GetHeight + 15
        e.Graphics.DrawString("付着力 ：Ｃｂ", fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 750 * 0.3937008F
        e.Graphics.DrawString(Format(計算条件.支持地盤.Ｃb, "#,##0.000"), fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 800 * 0.3937008F
        e.Graphics.DrawString("kN/m2", fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 100 * 0.3937008F
        p.Y = p.Y + fnt14.GetHeight + 100 * 0.25F
        e.Graphics.DrawString("４）コンクリート", fnt14, Brushes.Black, p, sf)
        p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
        p.Y = p.Y + fnt11.GetHeight + 15
        e.Graphics.DrawString("単位体積重量 ：γｃ", fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 750 * 0.3937008F
        e.Graphics.DrawString(Format(計算条件.Con.γｃ, "#,##0.000"), fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 800 * 0.3937008F
        e.Graphics.DrawString("kN/m3", fnt11, Brushes.Black, p, sf)
        p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
        p.Y = p.Y + fnt11.GetHeight + 15
        e.Graphics.DrawString("設計基準強度 ：σck", fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 750 * 0.3937008F
        ' Design strength is formatted with no decimals, so a value such as 18.4 prints as 18.
        e.Graphics.DrawString(Format(計算条件.Con.σck, "0"), fnt11, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 800 * 0.3937008F
        e.Graphics.DrawString("N/mm2", fnt11, Brushes.Black, p, sf)
        ' When κh is positive, an extra row prints the increase factor as 1.50. The 1.5 is a
        ' constant here and is not read from 計算条件.
        If 0 < 計算条件.地震荷重.κh Then
            p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
            p.Y = p.Y + fnt11.GetHeight + 15
            e.Graphics.DrawString("許容応力度の割増係数", fnt11, Brushes.Black, p, sf)
            sf.Alignment = StringAlignment.Far
            p.X = e.PageSettings.Margins.Left + 750 * 0.3937008F
            e.Graphics.DrawString(Format(1.5F, "0.00"), fnt11, Brushes.Black, p, sf)
        End If
        ' This reset is needed because the seismic row leaves alignment at Far; when that row is
        ' skipped the reset changes nothing.
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 100 * 0.3937008F
        p.Y = p.Y + fnt14.GetHeight + 100 * 0.25F
        e.Graphics.DrawString("５）載荷重", fnt14, Brushes.Black, p, sf)
        Dim wq As String
        '表示する文字列
        If 計算条件.上載荷重.qⅡ <= 0 And 計算条件.上載荷重.qⅢ <= 0 Then
            wq = "上載荷重 ：ｑ"
        Else
            wq = "上載荷重 ：ｑⅠ"
        End If
        ' The qⅠ row is drawn when qⅠ is positive, or when all three loads are zero or less, so
        ' this section always has at least one row. In the all-empty case it shows qⅠ's value
        ' under the label q.
        If 計算条件.上載荷重.qⅠ > 0 Or
           (計算条件.上載荷重.qⅠ <= 0 And 計算条件.上載荷重.qⅡ <= 0 And 計算条件.上載荷重.qⅢ <= 0) Then
            p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
            p.Y = p.Y + fnt11.GetHeight + 15
            e.Graphics.DrawString(wq, fnt11, Brushes.Black, p, sf)
            sf.Alignment = StringAlignment.Far
            p.X = e.PageSettings.Margins.Left + 750 * 0.3937008F
            e.Graphics.DrawString(Format(計算条件.上載荷重.qⅠ, "#,##0.000"), fnt11, Brushes.Black, p, sf)
            sf.Alignment = StringAlignment.Near
            p.X = e.PageSettings.Margins.Left + 800 * 0.3937008F
            e.Graphics.DrawString("kN/m2", fnt11, Brushes.Black, p, sf)
        End If
        ' Label for the qⅡ row: q if qⅡ is the only positive load, qⅠ if qⅠ is not positive but qⅢ
        ' is, and qⅡ if qⅠ is positive. The Nothing case arises only when qⅠ > 0 and qⅡ ≤ 0, and
        ' then the row below is not drawn.
        If 計算条件.上載荷重.qⅠ <= 0 And 計算条件.上載荷重.qⅢ <= 0 Then
            wq = "上載荷重 ：ｑ"
        ElseIf 計算条件.上載荷重.qⅠ <= 0 And 計算条件.上載荷重.qⅢ > 0 Then
            wq = "上載荷重 ：ｑⅠ"
        ElseIf 計算条件.上載荷重.qⅠ > 0 And 計算条件.上載荷重.qⅡ > 0 Then
            wq = "上載荷重 ：ｑⅡ"
        Else
            wq = Nothing
        End If
        If 0 < 計算条件.上載荷重.qⅡ Then
            p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
            p.Y = p.Y + fnt11.GetHeight + 15
            e.Graphics.DrawString(wq, fnt11, Brushes.Black, p, sf)
            sf.Alignment = StringAlignment.Far
            p.X = e.PageSettings.Margins.Left + 750 * 0.3937008F
            e.Graphics.DrawString(Format(計算条件.上載荷重.qⅡ, "#,##0.000"), fnt11, Brushes.Black, p, sf)
            sf.Alignment = StringAlignment.Near
            p.X = e.PageSettings.Margins.Left + 800 * 0.3937008F
            e.Graphics.DrawString("kN/m2", fnt11, Brushes.Black, p, sf)
        End If
        ' The qⅢ label depends on how many of qⅠ and qⅡ are positive: none gives q, both give qⅢ
        ' and exactly one gives qⅡ. Example: qⅠ = 0, qⅡ = 5, qⅢ = 10 skips the first row and
        ' prints qⅠ 5.000, then qⅡ 10.000.
        If 計算条件.上載荷重.qⅠ <= 0 And 計算条件.上載荷重.qⅡ <= 0 Then
            wq = "上載荷重 ：ｑ"
        ElseIf 計算条件.上載荷重.qⅠ > 0 And 計算条件.上載荷重.qⅡ > 0 Then
            wq = "上載荷重 ：ｑⅢ"
        ElseIf 計算条件.上載荷重.qⅠ > 0 Or 計算条件.上載荷重.qⅡ > 0 Then
            wq = "上載荷重 ：ｑⅡ"
        Else
            wq = Nothing
        End If

        If 0 < 計算条件.上載荷重.qⅢ Then
            p.X = e.PageSettings.Margins.Left + 150 * 0.3937008F
            p.Y = p.Y + fnt11.GetHeight + 15
            e.Graphics.DrawString(wq, fnt11, Brushes.Black, p, sf)
            sf.Alignment = StringAlignment.Far
            p.X = e.PageSettings.Margins.Left + 750 * 0.3937008F
            e.Graphics.DrawString(Format(計算条件.上載荷重.qⅢ, "#,##0.000"), fnt11, Brushes.Black, p, sf)
            sf.Alignment = StringAlignment.Near
            p.X = e.PageSettings.Margins.Left + 800 * 0.3937008F
            e.Graphics.DrawString("kN/m2", fnt11, Brushes.Black, p, sf)
        End If
        ' The fonts and the StringFormat were created in this method and are released here.
        ' Brushes.Black is a shared stock brush, not created here, so it is not disposed.
        fnt16.Dispose()
        fnt14.Dispose()
        fnt11.Dispose()
        sf.Dispose()
    End Sub
End Module
