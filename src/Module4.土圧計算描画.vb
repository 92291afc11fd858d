Option Strict Off
Option Explicit On
Partial Module Module4

    ''' <summary>
    ''' Prints the active earth pressure page: the trial-wedge formula for P, each symbol's meaning,
    ''' and the substituted values for θ, δ and Z. Labels end at the left margin + 177.16534 and
    ''' text starts at + 196.85039, so every row lines up in two columns.
    ''' </summary>
    Private Sub 土圧計算描画(ByRef 計算条件 As Class1.計算条件, ByRef 計算結果 As Class1.計算結果, ByRef e As System.Drawing.Printing.PrintPageEventArgs)


        ' Current anchor for each string. Point stores whole numbers, so the Single offsets added
        ' to the margins below are rounded to integers when assigned under Option Strict Off.
        Dim 表示位置 As New Point
        ' Left end of whichever fraction bar is being drawn. Its Y also anchors that fraction's
        ' numerator and denominator, and any text that follows the bar.
        Dim 始点 As New Point
        ' Right end of the current fraction bar. Text that follows a fraction starts 2 units right
        ' of this X.
        Dim 終点 As New Point

        ' Every fraction bar on the page is drawn with this one pen.
        Dim G_Pen As New Pen(Brushes.Black, 1) '定規用ペン

        ' Every string uses this font, and every vertical step is its height plus a fixed gap, so
        ' changing the size respaces the whole page.
        Dim Font本文 As New Font("ＭＳ　ゴシック", 11)
        ' One format object is reused for every DrawString. Each call relies on the alignments set
        ' just before it, so a block that skips a setting inherits whatever the previous block
        ' left.
        Dim Format本文 As New StringFormat
        ' Holds each composed string just before it is drawn. Several rows build it from formatted
        ' input values.
        Dim 印字内容 As String

        Dim pai As Single
        ' π held as Single. The degree conversion below therefore carries Single
        ' precision, but it is only printed to three decimals.
        pai = Math.PI

        ' Far alignment makes the point the right edge of the text, so every label ends at the
        ' same X whatever its width.
        Format本文.Alignment = StringAlignment.Far
        Format本文.LineAlignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 177.16534F
        表示位置.Y = e.PageSettings.Margins.Top
        e.Graphics.DrawString("Ｐ ＝", Font本文, Brushes.Black, 表示位置, Format本文)
        始点.X = e.PageSettings.Margins.Left + 196.85039F
        始点.Y = 表示位置.Y + Font本文.GetHeight / 2 + 3
        終点.X = e.PageSettings.Margins.Left + 511.811F
        終点.Y = 始点.Y
        ' The bar sits half a line plus 3 below the row's top, roughly level with the middle of
        ' the "Ｐ ＝" label. It spans from the text column to a fixed right end.
        e.Graphics.DrawLine(G_Pen, 始点, 終点)

        ' Centre alignment at the bar's midpoint X keeps the numerator and denominator centred
        ' over each other whatever their lengths.
        Format本文.Alignment = StringAlignment.Center

        ' With Far line alignment the numerator's bottom touches the bar. The later switch to Near
        ' puts the denominator's top under it, with both centred on the bar's midpoint.
        Format本文.LineAlignment = StringAlignment.Far
        表示位置.X = 始点.X + (終点.X - 始点.X) / 2
        表示位置.Y = 始点.Y
        印字内容 = "Ｗ・ｓｅｃθ・ｓｉｎ（ω－φ＋θ）－ｃ・Ｌ・ｃｏｓφ"
        ' The anchor is the bar itself, so this text rises above the bar and above the label's
        ' row.
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)


        Format本文.LineAlignment = StringAlignment.Near
        印字内容 = "ｃｏｓ（ω－φ－α－δ）"
        ' Same anchor as the numerator. Only the line alignment changed, and that moves this text
        ' below the bar.
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)

        ' Both alignments are reset before the plain rows. The next Y step starts from the bar,
        ' not from the label row, so one line plus 15 clears the denominator hanging beneath it.
        Format本文.Alignment = StringAlignment.Near
        Format本文.LineAlignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 59.055115F
        表示位置.Y = 表示位置.Y + Font本文.GetHeight + 15
        e.Graphics.DrawString("ここに、", Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Far
        表示位置.X = e.PageSettings.Margins.Left + 177.16534F
        ' From here each symbol gets a right-aligned label in the label column and its meaning in
        ' the text column at the same Y. Only the label block of each row moves Y down.
        e.Graphics.DrawString("Ｐ：", Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 196.85039F
        印字内容 = "土圧合力　(kN/m)"
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Far
        表示位置.X = e.PageSettings.Margins.Left + 177.16534F
        表示位置.Y = 表示位置.Y + Font本文.GetHeight + 15
        ' Each ordinary row steps down by one font height plus 15.
        e.Graphics.DrawString("Ｗ：", Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 196.85039F
        印字内容 = "土のくさび重量（上載荷重を含む） (kN/m)"
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Far
        表示位置.X = e.PageSettings.Margins.Left + 177.16534F
        表示位置.Y = 表示位置.Y + Font本文.GetHeight + 15
        e.Graphics.DrawString("θ：", Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 196.85039F
        印字内容 = "地震時合成角　θ°＝ｔａｎ＾-1kh"
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Far
        表示位置.X = e.PageSettings.Margins.Left + 177.16534F
        表示位置.Y = 表示位置.Y + Font本文.GetHeight + 15
        ' The θ rows substitute kh, first as an expression and then as a value in degrees.
        e.Graphics.DrawString("θ＝", Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 196.85039F
        印字内容 = "ｔａｎ＾-1（" & Format(計算条件.地震荷重.κh, "0.00") & "）"
        ' kh is printed to two decimals, so 0.15 prints "tan^-1（0.15）".
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Far
        Format本文.LineAlignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 177.16534F
        表示位置.Y = 表示位置.Y + Font本文.GetHeight + 15
        e.Graphics.DrawString("＝", Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 196.85039F
        印字内容 = Format(Math.Atan(計算条件.地震荷重.κh) * (180 / pai), "0.000") & "°"
        ' The angle is taken from the unrounded kh, not from the two-decimal text above, and is
        ' converted from radians to degrees. Example: kh = 0.2 gives 0.19740 rad, printed as
        ' 11.310°, and kh = 0 prints 0.000°.
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Far
        表示位置.X = e.PageSettings.Margins.Left + 177.16534F
        表示位置.Y = 表示位置.Y + Font本文.GetHeight + 15
        ' The rows for ω, φ, c, L and α only describe their symbols. No value from 計算条件 or 計算結果
        ' appears in them.
        e.Graphics.DrawString("ω：", Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 196.85039F
        印字内容 = "仮定したすべり面と水平面のなす角　(°)"
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Far
        表示位置.X = e.PageSettings.Margins.Left + 177.16534F
        表示位置.Y = 表示位置.Y + Font本文.GetHeight + 15
        e.Graphics.DrawString("φ：", Font本文, Brushes.Black, 表示位置, Format本文)

        ' φ is only a label here. Its value appears in the δ and Z rows further down.
        Format本文.Alignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 196.85039F
        印字内容 = "せん断抵抗角　(°)"
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Far
        表示位置.X = e.PageSettings.Margins.Left + 177.16534F
        表示位置.Y = 表示位置.Y + Font本文.GetHeight + 15
        e.Graphics.DrawString("ｃ：", Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 196.85039F
        印字内容 = "裏込め土の粘着力　(kN/m2)"
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)


        Format本文.Alignment = StringAlignment.Far
        表示位置.X = e.PageSettings.Margins.Left + 177.16534F
        表示位置.Y = 表示位置.Y + Font本文.GetHeight + 15
        e.Graphics.DrawString("Ｌ：", Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 196.85039F
        印字内容 = "主働すべり面長　(m)"
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Far
        表示位置.X = e.PageSettings.Margins.Left + 177.16534F
        表示位置.Y = 表示位置.Y + Font本文.GetHeight + 15
        e.Graphics.DrawString("α：", Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 196.85039F
        印字内容 = "壁面の傾斜角　(°)"
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Far
        表示位置.X = e.PageSettings.Margins.Left + 177.16534F
        表示位置.Y = 表示位置.Y + Font本文.GetHeight + 15
        e.Graphics.DrawString("δ：", Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 196.85039F
        印字内容 = "壁面摩擦角　(°)"
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)

        ' Fraction rows step down by one line plus 30 instead of 15, leaving room for the
        ' numerator that rises above the row's bar.
        Format本文.Alignment = StringAlignment.Far
        表示位置.X = e.PageSettings.Margins.Left + 177.16534F
        表示位置.Y = 表示位置.Y + Font本文.GetHeight + 30
        e.Graphics.DrawString("δ＝", Font本文, Brushes.Black, 表示位置, Format本文)
        始点.X = e.PageSettings.Margins.Left + 196.85039F
        始点.Y = 表示位置.Y + Font本文.GetHeight / 2 + 3
        終点.X = e.PageSettings.Margins.Left + 236.22046F
        終点.Y = 始点.Y
        ' Short bar for the δ factor. The factor's digits are centred on its midpoint.
        e.Graphics.DrawLine(G_Pen, 始点, 終点)

        Format本文.Alignment = StringAlignment.Center

        Format本文.LineAlignment = StringAlignment.Far
        表示位置.X = 始点.X + (終点.X - 始点.X) / 2
        表示位置.Y = 始点.Y
        ' The factor shown for δ is 2/3 when kh is exactly 0 and 1/2 for any other kh. This test,
        ' the denominator test and the value at the δ result row must stay in step.
        If 計算条件.地震荷重.κh = 0 Then
            印字内容 = "２"
        Else
            印字内容 = "１"
        End If
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.LineAlignment = StringAlignment.Near
        If 計算条件.地震荷重.κh = 0 Then
            印字内容 = "３"
        Else
            印字内容 = "２"
        End If
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Near
        ' Centre line alignment at the bar's Y keeps the text after a fraction level with the bar.
        Format本文.LineAlignment = StringAlignment.Center
        表示位置.X = 終点.X + 2
        表示位置.Y = 終点.Y
        ' Drawn just right of the bar, so it follows the fraction whatever digits the fraction
        ' holds.
        e.Graphics.DrawString("・φ", Font本文, Brushes.Black, 表示位置, Format本文)

        ' 表示位置 was left at the bar's right end, so this Y step starts from that bar. The extra 30
        ' clears both the previous denominator and the next numerator.
        Format本文.Alignment = StringAlignment.Far
        Format本文.LineAlignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 177.16534F
        表示位置.Y = 表示位置.Y + Font本文.GetHeight + 30
        e.Graphics.DrawString("＝", Font本文, Brushes.Black, 表示位置, Format本文)
        始点.X = e.PageSettings.Margins.Left + 196.85039F
        始点.Y = 表示位置.Y + Font本文.GetHeight / 2 + 3
        終点.X = e.PageSettings.Margins.Left + 236.22046F
        終点.Y = 始点.Y
        e.Graphics.DrawLine(G_Pen, 始点, 終点)

        Format本文.Alignment = StringAlignment.Center

        Format本文.LineAlignment = StringAlignment.Far
        表示位置.X = 始点.X + (終点.X - 始点.X) / 2
        表示位置.Y = 始点.Y
        ' Same 2/3 or 1/2 choice as above, repeated for the row where φ is substituted.
        If 計算条件.地震荷重.κh = 0 Then
            印字内容 = "２"
        Else
            印字内容 = "１"
        End If
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.LineAlignment = StringAlignment.Near
        If 計算条件.地震荷重.κh = 0 Then
            印字内容 = "３"
        Else
            印字内容 = "２"
        End If
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Near
        ' As in the symbolic row, the substituted φ is centred on the bar so it reads as a
        ' multiplier of the fraction.
        Format本文.LineAlignment = StringAlignment.Center
        表示位置.X = 終点.X + 2
        表示位置.Y = 終点.Y
        印字内容 = "×" & Format(計算条件.裏込土.φ, "0.000")
        ' φ is shown to three decimals, so 30 prints "×30.000".
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)

        ' Y steps from the bar of the substituted δ row, as it does after every fraction.
        Format本文.Alignment = StringAlignment.Far
        Format本文.LineAlignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 177.16534F
        表示位置.Y = 表示位置.Y + Font本文.GetHeight + 15
        e.Graphics.DrawString("＝", Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 196.85039F
        ' Example with φ = 30: kh = 0 prints 20.000°, and any nonzero kh prints 15.000°. The
        ' comparison is exact, so a tiny nonzero kh counts as seismic.
        If 計算条件.地震荷重.κh = 0 Then
            印字内容 = Format(2 / 3 * 計算条件.裏込土.φ, "0.000") & "°"
        Else
            印字内容 = Format(計算条件.裏込土.φ / 2, "0.000") & "°"
        End If
        ' δ is computed here only for display. It is not written back to 計算条件 or 計算結果.
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Far
        表示位置.X = e.PageSettings.Margins.Left + 177.16534F
        表示位置.Y = 表示位置.Y + Font本文.GetHeight + 15
        e.Graphics.DrawString("Ｚ：", Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 196.85039F
        印字内容 = "粘着高　(m)"
        ' Describes Z. The next three rows give its formula, the substituted values and the
        ' result.
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Far
        表示位置.X = e.PageSettings.Margins.Left + 177.16534F
        表示位置.Y = 表示位置.Y + Font本文.GetHeight + 30
        e.Graphics.DrawString("Ｚ＝", Font本文, Brushes.Black, 表示位置, Format本文)
        始点.X = e.PageSettings.Margins.Left + 196.85039F
        始点.Y = 表示位置.Y + Font本文.GetHeight / 2 + 3
        終点.X = e.PageSettings.Margins.Left + 236.22046F
        終点.Y = 始点.Y
        ' Same layout as the δ fraction: a bar from the text column to a fixed end, with the label
        ' on the left of the row.
        e.Graphics.DrawLine(G_Pen, 始点, 終点)

        Format本文.Alignment = StringAlignment.Center

        Format本文.LineAlignment = StringAlignment.Far
        表示位置.X = 始点.X + (終点.X - 始点.X) / 2
        表示位置.Y = 始点.Y
        e.Graphics.DrawString("２ｃ", Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.LineAlignment = StringAlignment.Near
        ' Drawn below the bar with the same centre X as "２ｃ".
        e.Graphics.DrawString("γ", Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Near
        Format本文.LineAlignment = StringAlignment.Center
        表示位置.X = 終点.X + 2
        表示位置.Y = 終点.Y
        ' The text runs on from the right end of the 2c/γ fraction. The φ/2 bar below starts at a
        ' fixed X chosen to follow it, so changing this text or the font means moving that bar.
        e.Graphics.DrawString("・tan(45°＋", Font本文, Brushes.Black, 表示位置, Format本文)
        始点.X = e.PageSettings.Margins.Left + 334.64566F
        終点.X = e.PageSettings.Margins.Left + 374.01575F
        ' 始点.Y and 終点.Y still hold the first bar's Y, so the φ/2 bar is drawn at the same height
        ' as the 2c/γ bar.
        e.Graphics.DrawLine(G_Pen, 始点, 終点)

        Format本文.Alignment = StringAlignment.Center

        Format本文.LineAlignment = StringAlignment.Far
        表示位置.X = 始点.X + (終点.X - 始点.X) / 2
        表示位置.Y = 始点.Y

        ' φ over ２ is centred on the second bar in the same way as the first fraction.
        e.Graphics.DrawString("φ", Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString("２", Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Near
        Format本文.LineAlignment = StringAlignment.Center
        表示位置.X = 終点.X + 2
        表示位置.Y = 終点.Y
        e.Graphics.DrawString("）", Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Far
        Format本文.LineAlignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 177.16534F
        表示位置.Y = 表示位置.Y + Font本文.GetHeight + 30
        ' Substituted form of the Z formula, laid out like the symbolic row above it. It uses a
        ' wider bar because the numbers are longer than "2c" and "γ".
        e.Graphics.DrawString("＝", Font本文, Brushes.Black, 表示位置, Format本文)
        始点.X = e.PageSettings.Margins.Left + 196.85039F
        始点.Y = 表示位置.Y + Font本文.GetHeight / 2 + 3
        終点.X = e.PageSettings.Margins.Left + 275.59055F
        終点.Y = 始点.Y
        ' The label and bar follow the symbolic Z row's geometry, except for the longer right end.
        e.Graphics.DrawLine(G_Pen, 始点, 終点)

        Format本文.Alignment = StringAlignment.Center
        Format本文.LineAlignment = StringAlignment.Far
        表示位置.X = 始点.X + (終点.X - 始点.X) / 2
        表示位置.Y = 始点.Y

        印字内容 = "2×" & Format(計算条件.裏込土.ｃ, "#,##0.000")
        ' c and γ use a thousands separator and three decimals, so c = 10 and γ = 18 print
        ' "2×10.000" over "18.000".
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString(Format(計算条件.裏込土.γ, "#,##0.000"), Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Near
        Format本文.LineAlignment = StringAlignment.Center
        表示位置.X = 終点.X + 2
        表示位置.Y = 終点.Y
        ' As with the symbolic row, the φ/2 bar at the next fixed X must clear this text.
        e.Graphics.DrawString("×tan(45＋", Font本文, Brushes.Black, 表示位置, Format本文)
        始点.X = e.PageSettings.Margins.Left + 354.3307F
        終点.X = e.PageSettings.Margins.Left + 413.3858F
        ' Y is again left from this row's first bar, so both bars share one height.
        e.Graphics.DrawLine(G_Pen, 始点, 終点)

        Format本文.Alignment = StringAlignment.Center

        Format本文.LineAlignment = StringAlignment.Far
        表示位置.X = 始点.X + (終点.X - 始点.X) / 2
        表示位置.Y = 始点.Y

        ' The substituted φ sits over 2 on the second bar, so φ = 30 shows "30.000" over "２".
        e.Graphics.DrawString(Format(計算条件.裏込土.φ, "0.000"), Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString("２", Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Near
        Format本文.LineAlignment = StringAlignment.Center
        表示位置.X = 終点.X + 2
        表示位置.Y = 終点.Y
        ' A half-width ")" closes the substituted form, while the symbolic row used the full-width
        ' "）".
        e.Graphics.DrawString(")", Font本文, Brushes.Black, 表示位置, Format本文)


        Format本文.Alignment = StringAlignment.Far
        Format本文.LineAlignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 177.16534F
        表示位置.Y = 表示位置.Y + Font本文.GetHeight + 15
        ' Steps down from the bar of the substituted row, with the usual one line plus 15.
        e.Graphics.DrawString("＝", Font本文, Brushes.Black, 表示位置, Format本文)

        Format本文.Alignment = StringAlignment.Near
        表示位置.X = e.PageSettings.Margins.Left + 196.85039F
        印字内容 = Format(計算結果.主働土圧.Z, "0.000") & "m"
        ' Z is read from 計算結果 and is not recomputed from the c, γ and φ shown above. For
        ' reference, the printed formula with c = 10, γ = 18 and φ = 30 works out to 20/18 × tan
        ' 60°, about 1.925 m.
        e.Graphics.DrawString(印字内容, Font本文, Brushes.Black, 表示位置, Format本文)

        ' Only the pen, fonts and format created here are disposed. Brushes.Black is a shared
        ' system brush and is left alone.
        G_Pen.Dispose()
        Font本文.Dispose()
        Format本文.Dispose()
    End Sub

End Module
