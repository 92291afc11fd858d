' Prints the load-calculation section of a report page: a title, then a self-weight block with
' four formulas labelled Wc, Hc, Xc and Yc. Each formula is shown three ways: as a symbolic
' template, as a line with the input values substituted, and as a result line read from the
' results object. Layout is done by hand, with three Points reused throughout and one StringFormat
' whose alignments are switched before each draw. Offsets are millimetres scaled to the page's
' hundredths of an inch. Each row is placed relative to the previous row's Y, so inserting or
' moving a row shifts everything after it.
Partial Module Module4

    ''' <summary>
    ''' Only draws; every result shown comes from 計算結果.自重, which the caller must already have
    ''' filled, and nothing is computed here. Neither object is reassigned despite ByRef. Must run
    ''' inside a PrintPage handler, since e supplies the Graphics and the margins.
    ''' </summary>
    Private Sub 荷重計算描画(ByRef 計算条件 As Class1.計算条件,
                    ByRef 計算結果 As Class1.計算結果,
                    ByRef e As System.Drawing.Printing.PrintPageEventArgs)

        ' sPoint1 is the text anchor; sPoint2 and sPoint3 are the left and right ends of the
        ' current fraction bar. Point holds Integers, so each Double assigned below is rounded to
        ' whole units.
        Dim sPoint1 As New Point
        Dim sPoint2 As New Point
        Dim sPoint3 As New Point
        Dim strText As String


        Dim p1 As New Pen(Brushes.Black, 1)
        ' Font4 is for the section title, Font5 for the sub-heading and Font6 for all formula
        ' text, with sizes in points; all three are disposed at the end.
        Dim Font4 As New Font("ＭＳ　ゴシック", 16)
        Dim Font5 As New Font("ＭＳ　ゴシック", 14)
        Dim Font6 As New Font("ＭＳ　ゴシック", 11)

        ' One StringFormat serves every DrawString and its alignments persist between calls, so
        ' each block sets them before drawing; any new draw must do the same.
        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Near

        '標題
        sPoint1.X = e.PageSettings.Margins.Left
        sPoint1.Y = e.PageSettings.Margins.Top

        e.Graphics.DrawString("§２．荷重計算", Font4, Brushes.Black, sPoint1, sf)

        '自重
        sPoint1.X = e.PageSettings.Margins.Left + 10 * 3.937008
        sPoint1.Y = e.PageSettings.Margins.Top + Font5.GetHeight() + 25

        e.Graphics.DrawString("１）自重", Font5, Brushes.Black, sPoint1, sf)

        sPoint1.X = e.PageSettings.Margins.Left + 15 * 3.937008
        sPoint1.Y = sPoint1.Y + Font6.GetHeight() + 15

        e.Graphics.DrawString("重　量 ：Ｗｃ ＝", Font6, Brushes.Black, sPoint1, sf)

        ' The bar runs from 50 mm to 60 mm past the left margin (196.85 and 236.22 units,
        ' rounded). Its Y is half a line plus 3 below the label's top, so it lines up with the
        ' label's middle.
        sPoint2.X = e.PageSettings.Margins.Left + 50 * 3.937008
        sPoint2.Y = sPoint1.Y + Font6.GetHeight() / 2 + 3

        sPoint3.X = e.PageSettings.Margins.Left + 60 * 3.937008
        sPoint3.Y = sPoint2.Y

        e.Graphics.DrawLine(p1, sPoint2, sPoint3)

        ' Numerator: centred on the bar's midpoint with LineAlignment Far, so the text's bottom
        ' sits on the bar.
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far

        sPoint1.X = sPoint2.X + (sPoint3.X - sPoint2.X) / 2
        sPoint1.Y = sPoint2.Y

        e.Graphics.DrawString("Ｈ", Font6, Brushes.Black, sPoint1, sf)

        ' At the same anchor, Near puts the denominator's top on the bar, directly below the
        ' numerator.
        sf.LineAlignment = StringAlignment.Near

        e.Graphics.DrawString("２", Font6, Brushes.Black, sPoint1, sf)

        ' Text after a fraction is anchored 2 units right of the bar's end and vertically centred
        ' on it.
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center

        sPoint1.X = sPoint3.X + 2
        sPoint1.Y = sPoint3.Y

        e.Graphics.DrawString("（Ａ＋Ｂ）・γｃ", Font6, Brushes.Black, sPoint1, sf)


        ' The equals sign sits at 75% of the 50 mm column (about 147.6 units, rounded to 148 past
        ' the margin), leaving room before the values that start at 50 mm; LineAlignment is still
        ' Center.
        sPoint1.X = e.PageSettings.Margins.Left + 50 * 3.937008 * 0.75
        sPoint1.Y = sPoint2.Y + 3 * Font6.GetHeight()

        e.Graphics.DrawString("＝", Font6, Brushes.Black, sPoint1, sf)

        ' The substituted row's bar moves three line heights down. sPoint2.X stays at the 50 mm
        ' column and the bar is 15 mm wide to fit a formatted number.
        sPoint2.Y = sPoint2.Y + 3 * Font6.GetHeight()

        sPoint3.X = sPoint2.X + 15 * 3.937008
        sPoint3.Y = sPoint2.Y

        e.Graphics.DrawLine(p1, sPoint2, sPoint3)

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far

        sPoint1.X = sPoint2.X + (sPoint3.X - sPoint2.X) / 2
        sPoint1.Y = sPoint2.Y

        ' #,##0.000 gives three decimals with thousands separators, e.g. 1234.5 prints as
        ' 1,234.500.
        e.Graphics.DrawString(Format(計算条件.擁壁形状.壁高, "#,##0.000"), Font6, Brushes.Black, sPoint1, sf)

        sf.LineAlignment = StringAlignment.Near

        e.Graphics.DrawString("2", Font6, Brushes.Black, sPoint1, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center

        sPoint1.X = sPoint3.X + 2
        sPoint1.Y = sPoint3.Y

        ' 天幅 and 底幅 are printed where the template shows Ａ and Ｂ, followed by the Con.γｃ value.
        strText = "×(" + Format(計算条件.擁壁形状.天幅, "#,##0.000") + "＋"
        strText = strText + Format(計算条件.擁壁形状.底幅, "#,##0.000") + ")×"
        strText = strText + Format(計算条件.Con.γｃ, "#,##0.000")

        e.Graphics.DrawString(strText, Font6, Brushes.Black, sPoint1, sf)


        sPoint1.X = e.PageSettings.Margins.Left + 50 * 3.937008 * 0.75
        ' Measured from sPoint2.Y, the substituted row's bar, so the result row sits three lines
        ' below it.
        sPoint1.Y = sPoint2.Y + 3 * Font6.GetHeight()

        e.Graphics.DrawString("＝", Font6, Brushes.Black, sPoint1, sf)

        sPoint1.X = e.PageSettings.Margins.Left + 50 * 3.937008
        ' The value printed is taken from the results, not evaluated from the numbers shown above
        ' it.
        strText = Format(計算結果.自重.Wc, "#,##0.000") + "kN/m"

        e.Graphics.DrawString(strText, Font6, Brushes.Black, sPoint1, sf)

        ' Reset to Near so the next label's top sits at its anchor, as the first label's did.
        sf.LineAlignment = StringAlignment.Near

        '慣性力
        sPoint1.X = e.PageSettings.Margins.Left + 15 * 3.937008
        ' sPoint1.Y still holds the previous result row, so each section starts one line height
        ' plus 50 units below it.
        sPoint1.Y = sPoint1.Y + Font6.GetHeight() + 50

        e.Graphics.DrawString("慣性力 ：Ｈｃ ＝", Font6, Brushes.Black, sPoint1, sf)

        sPoint1.X = e.PageSettings.Margins.Left + 50 * 3.937008
        e.Graphics.DrawString("Ｗｃ×κh", Font6, Brushes.Black, sPoint1, sf)


        sPoint1.X = e.PageSettings.Margins.Left + 50 * 3.937008 * 0.75
        ' This section has no fractions, so rows step by adding three line heights to sPoint1.Y.
        ' LineAlignment is Near here, so these rows are top-aligned rather than centred.
        sPoint1.Y = sPoint1.Y + 3 * Font6.GetHeight()

        e.Graphics.DrawString("＝", Font6, Brushes.Black, sPoint1, sf)

        sPoint1.X = e.PageSettings.Margins.Left + 50 * 3.937008
        ' κh uses 0.00, so a value of 0.2 prints as 0.20.
        strText = Format(計算結果.自重.Wc, "#,##0.000") + "×" + Format(計算条件.地震荷重.κh, "0.00")

        e.Graphics.DrawString(strText, Font6, Brushes.Black, sPoint1, sf)


        sPoint1.X = e.PageSettings.Margins.Left + 50 * 3.937008 * 0.75
        sPoint1.Y = sPoint1.Y + 3 * Font6.GetHeight()

        e.Graphics.DrawString("＝", Font6, Brushes.Black, sPoint1, sf)

        sPoint1.X = e.PageSettings.Margins.Left + 50 * 3.937008
        strText = Format(計算結果.自重.Hc, "#,##0.000") + "kN/m"

        e.Graphics.DrawString(strText, Font6, Brushes.Black, sPoint1, sf)

        sf.LineAlignment = StringAlignment.Near

        '重心
        sPoint1.X = e.PageSettings.Margins.Left + 15 * 3.937008
        sPoint1.Y = sPoint1.Y + Font6.GetHeight() + 50

        e.Graphics.DrawString("重　心 ：Ｘｃ ＝", Font6, Brushes.Black, sPoint1, sf)


        sPoint2.X = e.PageSettings.Margins.Left + 50 * 3.937008
        sPoint2.Y = sPoint1.Y + Font6.GetHeight() / 2 + 3

        sPoint3.X = e.PageSettings.Margins.Left + 60 * 3.937008
        sPoint3.Y = sPoint2.Y

        e.Graphics.DrawLine(p1, sPoint2, sPoint3)

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far

        sPoint1.X = sPoint2.X + (sPoint3.X - sPoint2.X) / 2
        sPoint1.Y = sPoint2.Y

        e.Graphics.DrawString("Ｂ", Font6, Brushes.Black, sPoint1, sf)

        sf.LineAlignment = StringAlignment.Near

        e.Graphics.DrawString("２", Font6, Brushes.Black, sPoint1, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center

        sPoint1.X = sPoint3.X + 2
        sPoint1.Y = sPoint3.Y

        e.Graphics.DrawString("＋", Font6, Brushes.Black, sPoint1, sf)

        ' Each later fraction starts a fixed gap right of the operator's anchor (6 mm after a
        ' plus, 4 mm after a dot or times sign). Because sPoint2.Y and sPoint3.Y are left
        ' unchanged, every bar on the row shares one Y.
        sPoint2.X = sPoint1.X + 6 * 3.937008
        sPoint3.X = sPoint2.X + 10 * 3.937008

        e.Graphics.DrawLine(p1, sPoint2, sPoint3)

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far

        sPoint1.X = sPoint2.X + (sPoint3.X - sPoint2.X) / 2
        sPoint1.Y = sPoint2.Y

        e.Graphics.DrawString("Ｈ", Font6, Brushes.Black, sPoint1, sf)

        sf.LineAlignment = StringAlignment.Near

        e.Graphics.DrawString("６", Font6, Brushes.Black, sPoint1, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center

        sPoint1.X = sPoint3.X + 2
        sPoint1.Y = sPoint3.Y

        e.Graphics.DrawString("・", Font6, Brushes.Black, sPoint1, sf)

        ' A 20 mm bar leaves room for the wider numerator ２Ａ＋Ｂ.
        sPoint2.X = sPoint1.X + 4 * 3.937008
        sPoint3.X = sPoint2.X + 20 * 3.937008

        e.Graphics.DrawLine(p1, sPoint2, sPoint3)

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far

        sPoint1.X = sPoint2.X + (sPoint3.X - sPoint2.X) / 2
        sPoint1.Y = sPoint2.Y

        e.Graphics.DrawString("２Ａ＋Ｂ", Font6, Brushes.Black, sPoint1, sf)

        sf.LineAlignment = StringAlignment.Near

        e.Graphics.DrawString("Ａ＋Ｂ", Font6, Brushes.Black, sPoint1, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center

        sPoint1.X = sPoint3.X + 2
        sPoint1.Y = sPoint3.Y

        e.Graphics.DrawString("・（ｎ－ｍ）", Font6, Brushes.Black, sPoint1, sf)


        sPoint1.X = e.PageSettings.Margins.Left + 50 * 3.937008 * 0.75
        sPoint1.Y = sPoint2.Y + 3 * Font6.GetHeight()

        e.Graphics.DrawString("＝", Font6, Brushes.Black, sPoint1, sf)

        ' sPoint2.X must be moved back to the 50 mm column, because the template row left it at
        ' the start of its last bar.
        sPoint2.X = e.PageSettings.Margins.Left + 50 * 3.937008
        sPoint2.Y = sPoint2.Y + 3 * Font6.GetHeight()

        sPoint3.X = sPoint2.X + 15 * 3.937008
        sPoint3.Y = sPoint2.Y

        e.Graphics.DrawLine(p1, sPoint2, sPoint3)

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far

        sPoint1.X = sPoint2.X + (sPoint3.X - sPoint2.X) / 2
        sPoint1.Y = sPoint2.Y

        e.Graphics.DrawString(Format(計算条件.擁壁形状.底幅, "#,##0.000"), Font6, Brushes.Black, sPoint1, sf)

        sf.LineAlignment = StringAlignment.Near

        e.Graphics.DrawString("2", Font6, Brushes.Black, sPoint1, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center

        sPoint1.X = sPoint3.X + 2
        sPoint1.Y = sPoint3.Y

        e.Graphics.DrawString("＋", Font6, Brushes.Black, sPoint1, sf)

        sPoint2.X = sPoint1.X + 6 * 3.937008
        sPoint3.X = sPoint2.X + 15 * 3.937008

        e.Graphics.DrawLine(p1, sPoint2, sPoint3)

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far

        sPoint1.X = sPoint2.X + (sPoint3.X - sPoint2.X) / 2
        sPoint1.Y = sPoint2.Y

        e.Graphics.DrawString(Format(計算条件.擁壁形状.壁高, "#,##0.000"), Font6, Brushes.Black, sPoint1, sf)

        sf.LineAlignment = StringAlignment.Near

        e.Graphics.DrawString("6", Font6, Brushes.Black, sPoint1, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center

        sPoint1.X = sPoint3.X + 2
        sPoint1.Y = sPoint3.Y

        e.Graphics.DrawString("×", Font6, Brushes.Black, sPoint1, sf)

        sPoint2.X = sPoint1.X + 4 * 3.937008
        ' A 35 mm bar fits the substituted numerator, e.g. 2×1.500＋3.000.
        sPoint3.X = sPoint2.X + 35 * 3.937008

        e.Graphics.DrawLine(p1, sPoint2, sPoint3)

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far

        sPoint1.X = sPoint2.X + (sPoint3.X - sPoint2.X) / 2
        sPoint1.Y = sPoint2.Y

        strText = "2×" + Format(計算条件.擁壁形状.天幅, "#,##0.000") + "＋"
        strText = strText + Format(計算条件.擁壁形状.底幅, "#,##0.000")

        e.Graphics.DrawString(strText, Font6, Brushes.Black, sPoint1, sf)

        sf.LineAlignment = StringAlignment.Near

        strText = Format(計算条件.擁壁形状.天幅, "#,##0.000") + "＋"
        strText = strText + Format(計算条件.擁壁形状.底幅, "#,##0.000")

        e.Graphics.DrawString(strText, Font6, Brushes.Black, sPoint1, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center

        sPoint1.X = sPoint3.X + 2
        sPoint1.Y = sPoint3.Y

        ' 前Ｎ and 背Ｎ take the places of ｎ and ｍ and use 0.000 with no thousands separator.
        strText = "×(" + Format(計算条件.擁壁形状.前Ｎ, "0.000") + "－"
        strText = strText + Format(計算条件.擁壁形状.背Ｎ, "0.000") + ")"

        e.Graphics.DrawString(strText, Font6, Brushes.Black, sPoint1, sf)

        sPoint1.X = e.PageSettings.Margins.Left + 50 * 3.937008 * 0.75
        sPoint1.Y = sPoint2.Y + 3 * Font6.GetHeight()

        e.Graphics.DrawString("＝", Font6, Brushes.Black, sPoint1, sf)

        sPoint1.X = e.PageSettings.Margins.Left + 50 * 3.937008
        ' The result row was placed from sPoint2.Y of the substituted row, three lines further
        ' down.
        strText = Format(計算結果.自重.Xc, "#,##0.000") + "m"

        e.Graphics.DrawString(strText, Font6, Brushes.Black, sPoint1, sf)

        sf.LineAlignment = StringAlignment.Near

        '重心
        sPoint1.X = e.PageSettings.Margins.Left + 15 * 3.937008
        ' Same layout as the Xc section, but with a single H/3 term times the (2A+B)/(A+B) factor
        ' and no trailing bracket.
        sPoint1.Y = sPoint1.Y + Font6.GetHeight() + 50

        e.Graphics.DrawString("重　心 ：Ｙｃ ＝", Font6, Brushes.Black, sPoint1, sf)


        sPoint2.X = e.PageSettings.Margins.Left + 50 * 3.937008
        sPoint2.Y = sPoint1.Y + Font6.GetHeight() / 2 + 3

        sPoint3.X = e.PageSettings.Margins.Left + 60 * 3.937008
        sPoint3.Y = sPoint2.Y

        e.Graphics.DrawLine(p1, sPoint2, sPoint3)

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far

        sPoint1.X = sPoint2.X + (sPoint3.X - sPoint2.X) / 2
        sPoint1.Y = sPoint2.Y

        e.Graphics.DrawString("Ｈ", Font6, Brushes.Black, sPoint1, sf)

        sf.LineAlignment = StringAlignment.Near

        e.Graphics.DrawString("３", Font6, Brushes.Black, sPoint1, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center

        sPoint1.X = sPoint3.X + 2
        sPoint1.Y = sPoint3.Y

        e.Graphics.DrawString("・", Font6, Brushes.Black, sPoint1, sf)

        sPoint2.X = sPoint1.X + 4 * 3.937008
        sPoint3.X = sPoint2.X + 20 * 3.937008

        e.Graphics.DrawLine(p1, sPoint2, sPoint3)

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far

        sPoint1.X = sPoint2.X + (sPoint3.X - sPoint2.X) / 2
        sPoint1.Y = sPoint2.Y

        e.Graphics.DrawString("２Ａ＋Ｂ", Font6, Brushes.Black, sPoint1, sf)

        sf.LineAlignment = StringAlignment.Near

        e.Graphics.DrawString("Ａ＋Ｂ", Font6, Brushes.Black, sPoint1, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center

        sPoint1.X = e.PageSettings.Margins.Left + 50 * 3.937008 * 0.75
        sPoint1.Y = sPoint2.Y + 3 * Font6.GetHeight()

        e.Graphics.DrawString("＝", Font6, Brushes.Black, sPoint1, sf)

        ' X is reset to the value column again before the substituted row, for the same reason as
        ' in the Xc section.
        sPoint2.X = e.PageSettings.Margins.Left + 50 * 3.937008
        sPoint2.Y = sPoint2.Y + 3 * Font6.GetHeight()

        sPoint3.X = sPoint2.X + 15 * 3.937008
        sPoint3.Y = sPoint2.Y

        e.Graphics.DrawLine(p1, sPoint2, sPoint3)

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far

        sPoint1.X = sPoint2.X + (sPoint3.X - sPoint2.X) / 2
        sPoint1.Y = sPoint2.Y

        e.Graphics.DrawString(Format(計算条件.擁壁形状.壁高, "#,##0.000"), Font6, Brushes.Black, sPoint1, sf)

        sf.LineAlignment = StringAlignment.Near

        e.Graphics.DrawString("3", Font6, Brushes.Black, sPoint1, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center

        sPoint1.X = sPoint3.X + 2
        sPoint1.Y = sPoint3.Y

        e.Graphics.DrawString("×", Font6, Brushes.Black, sPoint1, sf)

        sPoint2.X = sPoint1.X + 4 * 3.937008
        sPoint3.X = sPoint2.X + 35 * 3.937008

        e.Graphics.DrawLine(p1, sPoint2, sPoint3)

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far

        sPoint1.X = sPoint2.X + (sPoint3.X - sPoint2.X) / 2
        sPoint1.Y = sPoint2.Y

        strText = "2×" + Format(計算条件.擁壁形状.天幅, "#,##0.000") + "＋"
        strText = strText + Format(計算条件.擁壁形状.底幅, "#,##0.000")

        e.Graphics.DrawString(strText, Font6, Brushes.Black, sPoint1, sf)

        sf.LineAlignment = StringAlignment.Near

        strText = Format(計算条件.擁壁形状.天幅, "#,##0.000") + "＋"
        strText = strText + Format(計算条件.擁壁形状.底幅, "#,##0.000")

        e.Graphics.DrawString(strText, Font6, Brushes.Black, sPoint1, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center

        sPoint1.X = e.PageSettings.Margins.Left + 50 * 3.937008 * 0.75
        sPoint1.Y = sPoint2.Y + 3 * Font6.GetHeight()

        e.Graphics.DrawString("＝", Font6, Brushes.Black, sPoint1, sf)

        sPoint1.X = e.PageSettings.Margins.Left + 50 * 3.937008
        strText = Format(計算結果.自重.Yc, "#,##0.000") + "m"

        e.Graphics.DrawString(strText, Font6, Brushes.Black, sPoint1, sf)

        ' The pen, fonts and StringFormat are created on every call, so they are disposed here
        ' once drawing ends. Brushes.Black is a shared system brush and is left alone.
        p1.Dispose()
        Font4.Dispose()
        Font5.Dispose()
        Font6.Dispose()

        sf.Dispose()


    End Sub

End Module
