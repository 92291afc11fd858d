' Prints the edge-stress check of a retaining-wall section onto a page: a load summary table read
' from Form1.応力荷重集計Table, the eccentricity e, the two edge stresses σc1 and σc2, the allowable
' compressive and tensile stresses, and an OK/NG verdict for each edge. The Sub only lays out and
' draws. The values e, N, σc1, σc2, ΣV, ΣHy and ΣVx come ready-made from 計算結果, and only the
' section terms d, b and W and the allowable stresses σca and σta are worked out here. Drawing
' runs top to bottom off one running Y in temp_charPos, so where each block lands depends on the
' blocks above it. That includes how many table rows exist and whether the tension row is printed.
Partial Module Module4

    ''**************************************************
    ''縁応力度判定描画
    ''**************************************************
    Private Sub 縁応力度判定描画(ByRef 計算条件 As Class1.計算条件, _
                                ByRef 計算結果 As Class1.計算結果, _
                                ByRef e As System.Drawing.Printing.PrintPageEventArgs)

        ' temp_charPos anchors text and temp_lineStartPos/temp_lineEndPos are the ends of each
        ' rule or fraction bar; all three are integer Points, so every Single offset assigned to
        ' them is rounded to a whole page unit.
        Dim temp_charPos As System.Drawing.Point
        Dim temp_lineStartPos As System.Drawing.Point
        Dim temp_lineEndPos As System.Drawing.Point

        temp_charPos = New System.Drawing.Point(0, 0)
        temp_lineStartPos = New System.Drawing.Point(0, 0)
        temp_lineEndPos = New System.Drawing.Point(0, 0)

        Dim n_pen As System.Drawing.Pen
        ' This single 1-unit black pen draws every grid line, rule and fraction bar on the page
        ' and is disposed at the end with the fonts.
        n_pen = New System.Drawing.Pen(Brushes.Black, 1.0!)

        Dim temp_strPrint As String
        Dim n_brush As System.Drawing.Brush

        ' The 11-point font is used for the title and formulas, and its Size (11) also serves as a
        ' rough per-character width, e.g. a 3-character string gets a 33-unit bar; the 10-point
        ' font is for the table text.
        Dim temp_strFont As New System.Drawing.Font("ＭＳ　ゴシック", 11)
        Dim temp_subFont As New System.Drawing.Font("ＭＳ　ゴシック", 10)

        ' One StringFormat is reused for every string, so each DrawString relies on the Alignment
        ' and LineAlignment last set before it; changing an earlier setting shifts every later
        ' string that does not reset it.
        Dim temp_strF As New System.Drawing.StringFormat '文字設定
        temp_strF.Alignment = StringAlignment.Near
        temp_strF.LineAlignment = StringAlignment.Near

        Dim i As Int16
        Dim j As Int16

        '************************************************************************
        temp_charPos.X = e.PageSettings.Margins.Left + 59.055115!
        temp_charPos.Y = e.PageSettings.Margins.Top
        ' Offsets are millimetres divided by 0.254, i.e. hundredths of an inch, the default unit
        ' of a printing Graphics: 59.055115 is 15 mm, 78.74016 is 20 mm and 551.1811 is 140 mm, so
        ' the title sits 15 mm inside the left margin at the top margin.
        e.Graphics.DrawString("荷重集計表", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        ' The grid's top rule sits 2 units under the title; its 551.1811 length (140 mm) equals
        ' seven 20 mm columns, matching the seven header captions drawn later, whereas the
        ' vertical lines follow Columns.Count.
        temp_lineStartPos.X = e.PageSettings.Margins.Left + 59.055115!
        temp_lineStartPos.Y = temp_charPos.Y + temp_strFont.GetHeight() + 2
        temp_lineEndPos.X = temp_lineStartPos.X + 551.1811!
        temp_lineEndPos.Y = temp_lineStartPos.Y
        e.Graphics.DrawLine(n_pen, temp_lineStartPos, temp_lineEndPos)
        i = 0
        ' The header band is two font heights tall; the loop then draws Rows.Count + 1 rules, the
        ' header's bottom plus one under each data row, each row being font height + 7 units tall.
        ' With 3 rows it draws 4 rules, 5 counting the top one.
        temp_lineStartPos.Y = temp_lineStartPos.Y + temp_strFont.GetHeight() * 2
        temp_lineEndPos.Y = temp_lineStartPos.Y
        While (i <= Form1.応力荷重集計Table.Rows.Count)
            e.Graphics.DrawLine(n_pen, temp_lineStartPos, temp_lineEndPos)
            i = i + 1
            temp_lineStartPos.Y = temp_lineStartPos.Y + temp_strFont.GetHeight() + 7
            temp_lineEndPos.Y = temp_lineStartPos.Y
        End While

        i = 0
        ' Vertical lines span from the top rule down to the last row rule, the length rebuilt from
        ' CInt of the same heights; Columns.Count + 1 lines are drawn 20 mm apart from the title's
        ' X, so 7 columns give 8 lines. After this loop temp_lineStartPos.Y holds the grid top,
        ' which the header and row positions below are measured from.
        temp_lineStartPos.Y = temp_charPos.Y + temp_strFont.GetHeight() + 2
        temp_lineEndPos.Y = temp_lineStartPos.Y + CInt(temp_strFont.GetHeight() * 2) + Form1.応力荷重集計Table.Rows.Count * CInt(temp_strFont.GetHeight() + 7)
        While (i <= Form1.応力荷重集計Table.Columns.Count)
            temp_lineStartPos.X = temp_charPos.X + i * 20 / 0.254!
            temp_lineEndPos.X = temp_lineStartPos.X
            e.Graphics.DrawLine(n_pen, temp_lineStartPos, temp_lineEndPos)
            i = i + 1
        End While

        temp_strF.Alignment = StringAlignment.Center
        temp_strF.LineAlignment = StringAlignment.Center

        ' Captions are centred in their columns: X starts at margin + 25 mm (98.4252), the middle
        ' of the first column that spans 15 to 35 mm, and Y is the grid top plus one font height,
        ' the middle of the two-height header band.
        temp_charPos.X = e.PageSettings.Margins.Left + 98.42519370922274
        temp_charPos.Y = temp_lineStartPos.Y + (temp_strFont.GetHeight())
        e.Graphics.DrawString("種 別", temp_subFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
        temp_charPos.X = temp_charPos.X + 78.74016!
        ' Each quantity's symbol is drawn with LineAlignment Far so it ends just above Y, and its
        ' unit with Near so it starts just below, stacking the two around the band's centre line
        ' at the same X.
        temp_strF.LineAlignment = StringAlignment.Far
        e.Graphics.DrawString("V", temp_subFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
        temp_strF.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString("(kN/m)", temp_subFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_charPos.X = temp_charPos.X + 78.74016!
        temp_strF.LineAlignment = StringAlignment.Far
        e.Graphics.DrawString("H", temp_subFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
        temp_strF.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString("(kN/m)", temp_subFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_charPos.X = temp_charPos.X + 78.74016!
        temp_strF.LineAlignment = StringAlignment.Far
        e.Graphics.DrawString("x", temp_subFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
        temp_strF.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString("(m)", temp_subFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_charPos.X = temp_charPos.X + 78.74016!
        temp_strF.LineAlignment = StringAlignment.Far
        e.Graphics.DrawString("y", temp_subFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
        temp_strF.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString("(m)", temp_subFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_charPos.X = temp_charPos.X + 78.74016!
        temp_strF.LineAlignment = StringAlignment.Far
        e.Graphics.DrawString("V・x", temp_subFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
        temp_strF.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString("(kN・m/m)", temp_subFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_charPos.X = temp_charPos.X + 78.74016!
        temp_strF.LineAlignment = StringAlignment.Far
        e.Graphics.DrawString("H・y", temp_subFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
        temp_strF.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString("(kN・m/m)", temp_subFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_strF.Alignment = StringAlignment.Far
        temp_strF.LineAlignment = StringAlignment.Center

        ' Each row's text Y is the grid top plus the header band plus half a row plus i full rows,
        ' the vertical middle of row i; with h the font height, row 0 is at top + 2h + (h + 7) /
        ' 2.
        i = 0
        While (i < Form1.応力荷重集計Table.Rows.Count)
            j = 0
            temp_charPos.X = e.PageSettings.Margins.Left + 137.79527!
            temp_charPos.Y = temp_lineStartPos.Y + (temp_strFont.GetHeight() * 2) + ((temp_strFont.GetHeight() + 7) / 2) + ((temp_strFont.GetHeight() + 7) * i)

            While (j < Form1.応力荷重集計Table.Columns.Count)
                ' 137.79527 is 35 mm, the right border of column 0 (15 + 20), so X is the right
                ' border of column j and numbers right-align against it with Far alignment.
                temp_charPos.X = e.PageSettings.Margins.Left + 137.79527! + (j * 20) / 0.254!
                ' DBNull cells are left blank; any other value is printed in its cell.
                If Not IsDBNull(Form1.応力荷重集計Table.Rows(i).Item(j)) Then
                    ' Column 0 holds the row label: it is printed as text and centred by moving
                    ' 39.37008 (10 mm, half a column) left of the right border. Other columns go
                    ' through Format with "#,##0.000", so 1234.5 prints as 1,234.500.
                    If j = 0 Then
                        temp_strF.Alignment = StringAlignment.Center
                        temp_strPrint = Form1.応力荷重集計Table.Rows(i).Item(j)
                        e.Graphics.DrawString(temp_strPrint, temp_subFont, Brushes.Black, temp_charPos.X - 39.37008!, temp_charPos.Y, temp_strF)
                    Else
                        temp_strF.Alignment = StringAlignment.Far
                        temp_strPrint = Format(Form1.応力荷重集計Table.Rows(i).Item(j), "#,##0.000")
                        e.Graphics.DrawString(temp_strPrint, temp_subFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
                    End If
                End If
                j = j + 1
            End While
            i = i + 1
        End While

        '許容応力度設定
        Dim d As Single
        Dim b As Single
        Dim W As Double

        ' d is fixed at 1000 and b is 底幅 scaled by 1000, in the mm of e; W = d·b²/6 is the
        ' rectangular section modulus. With 底幅 1.2, b = 1200, d·b = 1,200,000 and W = 1000 × 1200²
        ' / 6 = 240,000,000.
        d = 1000.0!
        b = 計算条件.擁壁形状.底幅 * 1000
        W = d * b ^ 2 / 6
        '************************************************************************

        temp_strF.Alignment = StringAlignment.Far
        temp_strF.LineAlignment = StringAlignment.Center

        ' The formula block starts 15 mm below the last table row's centre; with an empty table
        ' temp_charPos.Y still holds the caption Y, so it starts 15 mm below that. Labels are
        ' right-aligned to margin + 30 mm (118.11023), so the equals signs of every formula row
        ' line up.
        temp_charPos.X = e.PageSettings.Margins.Left + 118.11023!
        temp_charPos.Y = temp_charPos.Y + 59.055115!
        e.Graphics.DrawString("ｅ ＝", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
        ' A fraction is a bar at Y starting one font size right of the label, a numerator drawn
        ' with LineAlignment Far (sitting on the bar) and a denominator with Near (hanging below
        ' it), both centred on the bar's midpoint. Bar length is characters × font size, so this
        ' 10-character numerator gets a 110-unit bar.
        temp_strPrint = "Σ(Ｈ・ｙ－Ｖ・ｘ）"
        temp_lineStartPos.X = temp_charPos.X + temp_strFont.Size
        temp_lineStartPos.Y = temp_charPos.Y
        temp_lineEndPos.X = temp_lineStartPos.X + temp_strPrint.Length * temp_strFont.Size
        temp_lineEndPos.Y = temp_lineStartPos.Y
        e.Graphics.DrawLine(n_pen, temp_lineStartPos, temp_lineEndPos)
        temp_strF.Alignment = StringAlignment.Center
        temp_strF.LineAlignment = StringAlignment.Far
        temp_charPos.X = temp_lineStartPos.X + temp_strPrint.Length * temp_strFont.Size / 2
        e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
        temp_strF.Alignment = StringAlignment.Center
        temp_strF.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString("ΣＶ", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
        temp_strF.Alignment = StringAlignment.Near
        temp_strF.LineAlignment = StringAlignment.Center
        ' The factor text starts one font size past the bar's end; the general formula is only
        ' displayed, and this method computes no e.
        temp_charPos.X = temp_lineEndPos.X + temp_strFont.Size
        e.Graphics.DrawString("×1,000", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_strF.Alignment = StringAlignment.Far
        temp_strF.LineAlignment = StringAlignment.Center
        temp_charPos.X = e.PageSettings.Margins.Left + 118.11023!
        ' Each further "＝" row is three font heights lower, leaving room for a numerator above and
        ' a denominator below its centre line.
        temp_charPos.Y = temp_charPos.Y + ((temp_strFont.GetHeight() * 3))
        e.Graphics.DrawString("＝", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        ' The substituted numerator shows ΣHy − ΣVx and the denominator ΣV, each as "#,##0.000";
        ' ΣHy 120.5 and ΣVx 80.25 give "120.500－80.250", 15 characters and a 165-unit bar.
        temp_strPrint = Strings.Format(計算結果.応力荷重集計.ΣHy, "#,##0.000") & "－" & Strings.Format(計算結果.応力荷重集計.ΣVx, "#,##0.000")
        temp_lineStartPos.X = temp_charPos.X + temp_strFont.Size
        temp_lineStartPos.Y = temp_charPos.Y
        temp_lineEndPos.X = temp_lineStartPos.X + temp_strPrint.Length * temp_strFont.Size
        temp_lineEndPos.Y = temp_lineStartPos.Y
        e.Graphics.DrawLine(n_pen, temp_lineStartPos, temp_lineEndPos)
        temp_strF.Alignment = StringAlignment.Center
        temp_strF.LineAlignment = StringAlignment.Far
        temp_charPos.X = temp_lineStartPos.X + temp_strPrint.Length * temp_strFont.Size / 2

        e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_strF.Alignment = StringAlignment.Center
        temp_strF.LineAlignment = StringAlignment.Near
        temp_strPrint = Strings.Format(計算結果.応力荷重集計.ΣV, "#,##0.000")
        e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_strF.Alignment = StringAlignment.Near
        temp_strF.LineAlignment = StringAlignment.Center
        temp_charPos.X = temp_lineEndPos.X + temp_strFont.Size
        e.Graphics.DrawString("×1,000", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_strF.Alignment = StringAlignment.Far
        temp_strF.LineAlignment = StringAlignment.Center
        temp_charPos.X = e.PageSettings.Margins.Left + 118.11023!
        temp_charPos.Y = temp_charPos.Y + ((temp_strFont.GetHeight() * 3))
        e.Graphics.DrawString("＝", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_strF.Alignment = StringAlignment.Near
        temp_strF.LineAlignment = StringAlignment.Center
        ' e is printed as stored in 計算結果 to one decimal, not recomputed from the sums shown above
        ' it.
        temp_strPrint = Strings.Format(計算結果.応力荷重集計.e, "#,##0.0") & "mm"
        temp_charPos.X = temp_charPos.X + temp_strFont.Size
        e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)


        temp_strF.Alignment = StringAlignment.Far
        temp_strF.LineAlignment = StringAlignment.Center
        temp_charPos.X = e.PageSettings.Margins.Left + 118.11023!
        ' The σc1 block starts 25 mm (98.42519) below the e result row.
        temp_charPos.Y = temp_charPos.Y + 98.42519!
        e.Graphics.DrawString("σc1 ＝", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_lineStartPos.X = temp_charPos.X + temp_strFont.Size
        temp_lineStartPos.Y = temp_charPos.Y
        ' The first fraction is N/(d·b); its bar is sized by the formatted denominator d·b, so
        ' "1,200,000" (9 characters) gives a 99-unit bar, and N is printed without decimals.
        temp_lineEndPos.X = temp_lineStartPos.X + Strings.Format(d * b, "#,##0").Length * temp_strFont.Size
        temp_lineEndPos.Y = temp_lineStartPos.Y
        e.Graphics.DrawLine(n_pen, temp_lineStartPos, temp_lineEndPos)
        temp_strF.Alignment = StringAlignment.Center
        temp_strF.LineAlignment = StringAlignment.Far
        temp_strPrint = Strings.Format(計算結果.壁応力度.N, "#,##0")
        temp_charPos.X = (temp_lineStartPos.X + temp_lineEndPos.X) / 2
        e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
        temp_strF.Alignment = StringAlignment.Center
        temp_strF.LineAlignment = StringAlignment.Near
        temp_strPrint = Strings.Format(d * b, "#,##0")
        e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_strF.Alignment = StringAlignment.Center
        temp_strF.LineAlignment = StringAlignment.Center
        temp_charPos.X = temp_lineEndPos.X + temp_strFont.Size
        ' σc1 is shown as N/(d·b) + N·e/W; the σc2 block below repeats this layout with "－". The
        ' second fraction's bar is sized from its "N×e" text and its denominator is W.
        e.Graphics.DrawString("＋", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_strPrint = Strings.Format(計算結果.壁応力度.N, "#,##0") & "×" & Strings.Format(計算結果.応力荷重集計.e, "#,##0.0")
        temp_lineStartPos.X = temp_charPos.X + temp_strFont.Size
        temp_lineStartPos.Y = temp_charPos.Y
        temp_lineEndPos.X = temp_lineStartPos.X + temp_strPrint.Length * temp_strFont.Size
        temp_lineEndPos.Y = temp_lineEndPos.Y
        e.Graphics.DrawLine(n_pen, temp_lineStartPos, temp_lineEndPos)
        temp_strF.Alignment = StringAlignment.Center
        temp_strF.LineAlignment = StringAlignment.Far
        temp_charPos.X = temp_lineStartPos.X + temp_strPrint.Length * temp_strFont.Size / 2
        e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_strF.Alignment = StringAlignment.Center
        temp_strF.LineAlignment = StringAlignment.Near
        temp_strPrint = Strings.Format(W, "#,##0")
        e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_strF.Alignment = StringAlignment.Far
        temp_strF.LineAlignment = StringAlignment.Center
        temp_charPos.X = e.PageSettings.Margins.Left + 118.11023!
        temp_charPos.Y = temp_charPos.Y + ((temp_strFont.GetHeight() * 3))
        e.Graphics.DrawString("＝", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_strF.Alignment = StringAlignment.Near
        temp_strF.LineAlignment = StringAlignment.Center
        ' σc1 is read from 計算結果.壁応力度 rather than evaluated from the displayed terms, and σc2 below
        ' is handled the same way.
        temp_strPrint = Strings.Format(計算結果.壁応力度.σc1, "#,##0.000") & "N/mm2"
        temp_charPos.X = temp_charPos.X + temp_strFont.Size
        e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_strF.Alignment = StringAlignment.Far
        temp_strF.LineAlignment = StringAlignment.Center
        temp_charPos.X = e.PageSettings.Margins.Left + 118.11023!
        ' The σc2 block starts 20 mm (78.74016) below the σc1 result row.
        temp_charPos.Y = temp_charPos.Y + 78.74016!
        e.Graphics.DrawString("σc2 ＝", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_lineStartPos.X = temp_charPos.X + temp_strFont.Size
        temp_lineStartPos.Y = temp_charPos.Y
        temp_lineEndPos.X = temp_lineStartPos.X + Strings.Format(d * b, "#,##0").Length * temp_strFont.Size
        temp_lineEndPos.Y = temp_lineStartPos.Y
        e.Graphics.DrawLine(n_pen, temp_lineStartPos, temp_lineEndPos)
        temp_strF.Alignment = StringAlignment.Center
        temp_strF.LineAlignment = StringAlignment.Far
        temp_strPrint = Strings.Format(計算結果.壁応力度.N, "#,##0")
        temp_charPos.X = (temp_lineStartPos.X + temp_lineEndPos.X) / 2
        e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
        temp_strF.Alignment = StringAlignment.Center
        temp_strF.LineAlignment = StringAlignment.Near
        temp_strPrint = Strings.Format(d * b, "#,##0")
        e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_strF.Alignment = StringAlignment.Center
        temp_strF.LineAlignment = StringAlignment.Center
        temp_charPos.X = temp_lineEndPos.X + temp_strFont.Size
        e.Graphics.DrawString("－", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_strPrint = Strings.Format(計算結果.壁応力度.N, "#,##0") & "×" & Strings.Format(計算結果.応力荷重集計.e, "#,##0.0")
        temp_lineStartPos.X = temp_charPos.X + temp_strFont.Size
        temp_lineStartPos.Y = temp_charPos.Y
        temp_lineEndPos.X = temp_lineStartPos.X + temp_strPrint.Length * temp_strFont.Size
        temp_lineEndPos.Y = temp_lineEndPos.Y
        e.Graphics.DrawLine(n_pen, temp_lineStartPos, temp_lineEndPos)
        temp_strF.Alignment = StringAlignment.Center
        temp_strF.LineAlignment = StringAlignment.Far
        temp_charPos.X = temp_lineStartPos.X + temp_strPrint.Length * temp_strFont.Size / 2
        e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_strF.Alignment = StringAlignment.Center
        temp_strF.LineAlignment = StringAlignment.Near
        temp_strPrint = Strings.Format(W, "#,##0")
        e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_strF.Alignment = StringAlignment.Far
        temp_strF.LineAlignment = StringAlignment.Center
        temp_charPos.X = e.PageSettings.Margins.Left + 118.11023!
        temp_charPos.Y = temp_charPos.Y + ((temp_strFont.GetHeight() * 3))
        e.Graphics.DrawString("＝", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        temp_strF.Alignment = StringAlignment.Near
        temp_strF.LineAlignment = StringAlignment.Center
        temp_strPrint = Strings.Format(計算結果.壁応力度.σc2, "#,##0.000") & "N/mm2"
        temp_charPos.X = temp_charPos.X + temp_strFont.Size
        e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        '--- 許容圧縮応力度σca ---
        Dim σca As Single           '許容圧縮応力度（σck/4≦5.5）

        σca = (計算条件.Con.σck) / 4
        ' σca is σck/4 limited to 5.5: σck 18 gives 4.5, and σck 24 gives 6, cut to 5.5. The limit
        ' is applied before the seismic factor below, so a seismic case with σck 24 ends at 8.25.
        If σca > 5.5 Then σca = 5.5

        ' Each allowable-stress row starts at margin + 15 mm and draws the general fraction with
        ' its bar fixed at margin + 63 mm (248.0315), so the compressive and tensile rows align.
        temp_strPrint = "許容圧縮応力度：σca ＝"
        temp_strF.Alignment = StringAlignment.Near
        temp_strF.LineAlignment = StringAlignment.Center
        temp_charPos.X = e.PageSettings.Margins.Left + 59.055115!
        temp_charPos.Y = temp_charPos.Y + 59.055115!
        e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
        temp_lineStartPos.X = e.PageSettings.Margins.Left + 248.0315!
        temp_lineStartPos.Y = temp_charPos.Y
        temp_strPrint = "σck"
        temp_lineEndPos.X = temp_lineStartPos.X + temp_strPrint.Length * temp_strFont.Size
        temp_lineEndPos.Y = temp_lineStartPos.Y
        e.Graphics.DrawLine(n_pen, temp_lineStartPos, temp_lineEndPos)
        temp_strF.Alignment = StringAlignment.Center
        temp_strF.LineAlignment = StringAlignment.Far
        temp_charPos.X = temp_lineStartPos.X + temp_strPrint.Length * temp_strFont.Size / 2
        e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
        temp_strF.Alignment = StringAlignment.Center
        temp_strF.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString("4", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        ' Only κh exactly 0 takes the ordinary case; any other value, negative included, takes the
        ' seismic branch, which prints "×1.5" after each fraction and then multiplies σca by 1.5
        ' once the row is drawn.
        If 計算条件.地震荷重.κh = 0 Then
            temp_strF.Alignment = StringAlignment.Near
            temp_strF.LineAlignment = StringAlignment.Center
            temp_charPos.X = temp_lineEndPos.X + temp_strFont.Size
            e.Graphics.DrawString("＝", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

            ' The substituted fraction places its bar three font sizes past the "＝" and sizes it
            ' by the digits of σck, so "24" gives a 22-unit bar.
            temp_strPrint = Strings.Format(計算条件.Con.σck, "#,##0")
            temp_lineStartPos.X = temp_charPos.X + temp_strFont.Size * 3
            temp_lineStartPos.Y = temp_charPos.Y
            temp_lineEndPos.X = temp_lineStartPos.X + temp_strPrint.Length * temp_strFont.Size
            temp_lineEndPos.Y = temp_lineStartPos.Y
            e.Graphics.DrawLine(n_pen, temp_lineStartPos, temp_lineEndPos)
            temp_strF.Alignment = StringAlignment.Center
            temp_strF.LineAlignment = StringAlignment.Far
            temp_charPos.X = temp_lineStartPos.X + temp_strPrint.Length * temp_strFont.Size / 2
            e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
            temp_strF.Alignment = StringAlignment.Center
            temp_strF.LineAlignment = StringAlignment.Near
            e.Graphics.DrawString("4", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

            temp_strF.Alignment = StringAlignment.Near
            temp_strF.LineAlignment = StringAlignment.Center
            temp_charPos.X = temp_lineEndPos.X + temp_strFont.Size
            ' Setting Y to the bar's Y leaves the row unchanged, because the bar was drawn at
            ' temp_charPos.Y.
            temp_charPos.Y = temp_lineEndPos.Y
            e.Graphics.DrawString("＝", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        Else
            temp_strF.Alignment = StringAlignment.Near
            temp_strF.LineAlignment = StringAlignment.Center
            temp_strPrint = "×" & Strings.Format(1.5!, "0.0")
            temp_charPos.X = temp_lineEndPos.X + temp_strFont.Size
            e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
            ' X advances by the width estimate of "×1.5", 4 characters × 11 = 44 units, so the "＝"
            ' follows it.
            temp_charPos.X = temp_charPos.X + temp_strPrint.Length * temp_strFont.Size
            e.Graphics.DrawString("＝", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

            temp_strPrint = Strings.Format(計算条件.Con.σck, "#,##0")
            temp_lineStartPos.X = temp_charPos.X + temp_strFont.Size * 3
            temp_lineStartPos.Y = temp_charPos.Y
            temp_lineEndPos.X = temp_lineStartPos.X + temp_strPrint.Length * temp_strFont.Size
            temp_lineEndPos.Y = temp_lineStartPos.Y
            e.Graphics.DrawLine(n_pen, temp_lineStartPos, temp_lineEndPos)
            temp_strF.Alignment = StringAlignment.Center
            temp_strF.LineAlignment = StringAlignment.Far
            temp_charPos.X = temp_lineStartPos.X + temp_strPrint.Length * temp_strFont.Size / 2
            e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
            temp_strF.Alignment = StringAlignment.Center
            temp_strF.LineAlignment = StringAlignment.Near
            e.Graphics.DrawString("4", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

            temp_strF.Alignment = StringAlignment.Near
            temp_strF.LineAlignment = StringAlignment.Center
            temp_strPrint = "×" & Strings.Format(1.5!, "0.0")
            temp_charPos.X = temp_lineEndPos.X + temp_strFont.Size
            ' The seismic row repeats "×1.5" after the substituted fraction, so both the general
            ' and the numeric forms show the factor.
            e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
            temp_charPos.X = temp_charPos.X + temp_strPrint.Length * temp_strFont.Size
            e.Graphics.DrawString("＝", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

            σca = σca * 1.5!
        End If

        ' The value goes two font sizes right of the last "＝" and is σca after the limit and any
        ' seismic factor, e.g. 5.500 N/mm2.
        temp_strPrint = Strings.Format(σca, "#,##0.000") & " N/mm2"
        temp_strF.Alignment = StringAlignment.Near
        temp_strF.LineAlignment = StringAlignment.Center
        temp_charPos.X = temp_charPos.X + temp_strFont.Size * 2
        e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

        '--- 許容引張応力度σta ---
        Dim σta As Single           '許容引張応力度（σck/80）
        ' σta = σck/80 (σck 24 gives 0.3, or 0.45 with the seismic factor) is only worked out and
        ' printed when σc1 or σc2 is negative; it is read below only in the negative branches, so
        ' it is set whenever it is used. With no negative stress no row is drawn and the verdicts
        ' sit 15 mm higher.
        If 計算結果.壁応力度.σc1 < 0 Or 計算結果.壁応力度.σc2 < 0 Then
            σta = (計算条件.Con.σck) / 80

            temp_strPrint = "許容引張応力度：σta ＝"
            temp_strF.Alignment = StringAlignment.Near
            temp_strF.LineAlignment = StringAlignment.Center
            temp_charPos.X = e.PageSettings.Margins.Left + 59.055115!
            temp_charPos.Y = temp_charPos.Y + 59.055115!
            e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
            temp_lineStartPos.X = e.PageSettings.Margins.Left + 248.0315!
            temp_lineStartPos.Y = temp_charPos.Y
            temp_strPrint = "σck"
            temp_lineEndPos.X = temp_lineStartPos.X + temp_strPrint.Length * temp_strFont.Size
            temp_lineEndPos.Y = temp_lineStartPos.Y
            e.Graphics.DrawLine(n_pen, temp_lineStartPos, temp_lineEndPos)
            temp_strF.Alignment = StringAlignment.Center
            temp_strF.LineAlignment = StringAlignment.Far
            temp_charPos.X = temp_lineStartPos.X + temp_strPrint.Length * temp_strFont.Size / 2
            e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
            temp_strF.Alignment = StringAlignment.Center
            temp_strF.LineAlignment = StringAlignment.Near
            e.Graphics.DrawString("80", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

            ' Same layout and κh rule as the compressive row, with 80 as the denominator.
            If 計算条件.地震荷重.κh = 0 Then
                temp_strF.Alignment = StringAlignment.Near
                temp_strF.LineAlignment = StringAlignment.Center
                temp_charPos.X = temp_lineEndPos.X + temp_strFont.Size
                e.Graphics.DrawString("＝", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

                temp_strPrint = Strings.Format(計算条件.Con.σck, "#,##0")
                temp_lineStartPos.X = temp_charPos.X + temp_strFont.Size * 3
                temp_lineStartPos.Y = temp_charPos.Y
                temp_lineEndPos.X = temp_lineStartPos.X + temp_strPrint.Length * temp_strFont.Size
                temp_lineEndPos.Y = temp_lineStartPos.Y
                e.Graphics.DrawLine(n_pen, temp_lineStartPos, temp_lineEndPos)
                temp_strF.Alignment = StringAlignment.Center
                temp_strF.LineAlignment = StringAlignment.Far
                temp_charPos.X = temp_lineStartPos.X + temp_strPrint.Length * temp_strFont.Size / 2
                e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
                temp_strF.Alignment = StringAlignment.Center
                temp_strF.LineAlignment = StringAlignment.Near
                e.Graphics.DrawString("80", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

                temp_strF.Alignment = StringAlignment.Near
                temp_strF.LineAlignment = StringAlignment.Center
                temp_charPos.X = temp_lineEndPos.X + temp_strFont.Size
                temp_charPos.Y = temp_lineEndPos.Y
                e.Graphics.DrawString("＝", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

            Else
                temp_strF.Alignment = StringAlignment.Near
                temp_strF.LineAlignment = StringAlignment.Center
                temp_strPrint = "×" & Strings.Format(1.5!, "0.0")
                temp_charPos.X = temp_lineEndPos.X + temp_strFont.Size
                e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
                temp_charPos.X = temp_charPos.X + temp_strPrint.Length * temp_strFont.Size
                e.Graphics.DrawString("＝", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

                temp_strPrint = Strings.Format(計算条件.Con.σck, "#,##0")
                temp_lineStartPos.X = temp_charPos.X + temp_strFont.Size * 3
                temp_lineStartPos.Y = temp_charPos.Y
                temp_lineEndPos.X = temp_lineStartPos.X + temp_strPrint.Length * temp_strFont.Size
                temp_lineEndPos.Y = temp_lineStartPos.Y
                e.Graphics.DrawLine(n_pen, temp_lineStartPos, temp_lineEndPos)
                temp_strF.Alignment = StringAlignment.Center
                temp_strF.LineAlignment = StringAlignment.Far
                temp_charPos.X = temp_lineStartPos.X + temp_strPrint.Length * temp_strFont.Size / 2
                e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
                temp_strF.Alignment = StringAlignment.Center
                temp_strF.LineAlignment = StringAlignment.Near
                e.Graphics.DrawString("80", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

                temp_strF.Alignment = StringAlignment.Near
                temp_strF.LineAlignment = StringAlignment.Center
                temp_strPrint = "×" & Strings.Format(1.5!, "0.0")
                temp_charPos.X = temp_lineEndPos.X + temp_strFont.Size
                e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
                temp_charPos.X = temp_charPos.X + temp_strPrint.Length * temp_strFont.Size
                e.Graphics.DrawString("＝", temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)

                σta = σta * 1.5!
            End If

            ' The tension result uses the same placement as σca, two font sizes past the last "＝".
            temp_strPrint = Strings.Format(σta, "#,##0.000") & " N/mm2"
            temp_strF.Alignment = StringAlignment.Near
            temp_strF.LineAlignment = StringAlignment.Center
            temp_charPos.X = temp_charPos.X + temp_strFont.Size * 2
            e.Graphics.DrawString(temp_strPrint, temp_strFont, Brushes.Black, temp_charPos.X, temp_charPos.Y, temp_strF)
        End If
        '縁応力度判定
        If 計算結果.壁応力度.σc1 >= 0 Then
            If 計算結果.壁応力度.σc1 <= σca Then
                temp_strPrint = "σc1 = " & Strings.Format(計算結果.壁応力度.σc1, "#,##0.000") & " N/mm2"
                temp_strPrint = temp_strPrint & "　≦ σca = " & Strings.Format(σca, "#,##0.000") & " N/mm2"
                temp_strPrint = temp_strPrint & "・・・・ＯＫ"
                n_brush = Brushes.Blue
            Else
                temp_strPrint = "σc1 = " & Strings.Format(計算結果.壁応力度.σc1, "#,##0.000") & " N/mm2"
                temp_strPrint = temp_strPrint & "　＞ σca = " & Strings.Format(σca, "#,##0.000") & " N/mm2"
                temp_strPrint = temp_strPrint & "・・・・ＮＧ"
                n_brush = Brushes.Red
            End If
        Else
            If Math.Abs(計算結果.壁応力度.σc1) <= σta Then
                temp_strPrint = "σc1 = " & Strings.Format(Math.Abs(計算結果.壁応力度.σc1), "#,##0.000") & " N/mm2"
                temp_strPrint = temp_strPrint & "　≦ σta = " & Strings.Format(σta, "#,##0.000") & " N/mm2"
                temp_strPrint = temp_strPrint & "・・・・ＯＫ"
                n_brush = Brushes.Blue
            Else
                temp_strPrint = "σc1 = " & Strings.Format(Math.Abs(計算結果.壁応力度.σc1), "#,##0.000") & " N/mm2"
                temp_strPrint = temp_strPrint & "　＞ σta = " & Strings.Format(σta, "#,##0.000") & " N/mm2"
                temp_strPrint = temp_strPrint & "・・・・ＮＧ"
                n_brush = Brushes.Red
            End If
        End If
        temp_strF.Alignment = StringAlignment.Near
        temp_strF.LineAlignment = StringAlignment.Center
        temp_charPos.X = e.PageSettings.Margins.Left + 59.055115!
        temp_charPos.Y = temp_charPos.Y + 78.74016!
        ' This DrawString gets no StringFormat, so the point is the text's top-left corner and the
        ' alignment set just before has no effect; the σc1 verdict sits 20 mm below the last
        ' allowable-stress row.
        e.Graphics.DrawString(temp_strPrint, temp_strFont, n_brush, temp_charPos.X, temp_charPos.Y)

        ' σc2 is judged by the same sign and equality rules as σc1.
        If 計算結果.壁応力度.σc2 >= 0 Then
            If 計算結果.壁応力度.σc2 <= σca Then
                temp_strPrint = "σc2 = " & Strings.Format(計算結果.壁応力度.σc2, "#,##0.000") & " N/mm2"
                temp_strPrint = temp_strPrint & "　≦ σca = " & Strings.Format(σca, "#,##0.000") & " N/mm2"
                temp_strPrint = temp_strPrint & "・・・・ＯＫ"
                n_brush = Brushes.Blue
            Else
                temp_strPrint = "σc2 = " & Strings.Format(計算結果.壁応力度.σc2, "#,##0.000") & " N/mm2"
                temp_strPrint = temp_strPrint & "　＞ σca = " & Strings.Format(σca, "#,##0.000") & " N/mm2"
                temp_strPrint = temp_strPrint & "・・・・ＮＧ"
                n_brush = Brushes.Red
            End If
        Else
            If Math.Abs(計算結果.壁応力度.σc2) <= σta Then
                temp_strPrint = "σc2 = " & Strings.Format(Math.Abs(計算結果.壁応力度.σc2), "#,##0.000") & " N/mm2"
                temp_strPrint = temp_strPrint & "　≦ σta = " & Strings.Format(σta, "#,##0.000") & " N/mm2"
                temp_strPrint = temp_strPrint & "・・・・ＯＫ"
                n_brush = Brushes.Blue
            Else
                temp_strPrint = "σc2 = " & Strings.Format(Math.Abs(計算結果.壁応力度.σc2), "#,##0.000") & " N/mm2"
                temp_strPrint = temp_strPrint & "　＞ σta = " & Strings.Format(σta, "#,##0.000") & " N/mm2"
                temp_strPrint = temp_strPrint & "・・・・ＮＧ"
                n_brush = Brushes.Red
            End If
        End If

        temp_strF.Alignment = StringAlignment.Near
        temp_strF.LineAlignment = StringAlignment.Center
        temp_charPos.X = e.PageSettings.Margins.Left + 59.055115!
        ' The σc2 verdict sits 15 mm below the σc1 verdict.
        temp_charPos.Y = temp_charPos.Y + 59.055115!
        e.Graphics.DrawString(temp_strPrint, temp_strFont, n_brush, temp_charPos.X, temp_charPos.Y)

        ' The pen, both fonts and the StringFormat are created in this method and released here;
        ' the Brushes members used for text are shared system brushes and are not disposed.
        n_pen.Dispose()
        temp_strFont.Dispose()
        temp_subFont.Dispose()
        temp_strF.Dispose()
    End Sub
End Module
