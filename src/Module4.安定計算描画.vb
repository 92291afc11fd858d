' Prints the stability-check section of a retaining-wall report onto a PrintPageEventArgs page,
' and separately draws a schematic of the eccentric resultant on the wall base. 安定計算描画 draws a
' load summary table straight from the rows and columns of My.Forms.Form1.荷重集計Table. It then
' prints the resultant position d, the eccentricity e and, when 指針 is 1, the effective width Be,
' using values already held in 計算結果 rather than computing them. 偏心図面描画 draws the wall, the fill,
' the centre line, the resultant arrow and the d/e/B dimension lines from fixed sample dimensions.
' Both methods place everything relative to the page margins, turning millimetres into hundredths
' of an inch by dividing by 0.254, and each creates and disposes its own pens, fonts and
' StringFormat.
Imports System.Drawing.Printing

Partial Module Module4

    ''' <summary>
    ''' Lays the page out top to bottom by carrying one running position forward: each block's Y is
    ''' taken from the block before it, or from the table bottom kept in p2.Y, so moving or removing
    ''' a block shifts everything below it. The grid follows the row and column counts of 荷重集計Table,
    ''' which must already be filled, while the header captions are fixed text for seven columns.
    ''' </summary>
    Private Sub 安定計算描画(ByRef 計算条件 As Class1.計算条件, ByRef 計算結果 As Class1.計算結果, ByRef e As PrintPageEventArgs)

        ' These are Point values, so every Single coordinate assigned to them is rounded to a
        ' whole page unit.
        Dim pos As New Point
        Dim p1 As New Point
        Dim p2 As New Point

        '線描画用ペン
        Dim pen As New Pen(Brushes.Black, 1)

        'フォント
        Dim font16 As New Font("ＭＳ　ゴシック", 16)
        Dim font14 As New Font("ＭＳ　ゴシック", 14)
        Dim font11 As New Font("ＭＳ　ゴシック", 11)
        Dim font10 As New Font("ＭＳ　ゴシック", 10)

        '文字表示用書式フォーマット
        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Near     'StringAlignment.Near:左寄せ、StringAlignment.Far:右寄せ、StringAlignment.Center:中央寄せ
        sf.LineAlignment = StringAlignment.Near 'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ

        'タイトル描画
        '項目
        pos.X = e.PageSettings.Margins.Left
        pos.Y = e.PageSettings.Margins.Top
        e.Graphics.DrawString("§３．擁壁の安定性の照査", font16, Brushes.Black, pos, sf)
        '項目
        pos.X = e.PageSettings.Margins.Left + 10 / 0.254F
        pos.Y = e.PageSettings.Margins.Top + font14.GetHeight + 25
        e.Graphics.DrawString("１）荷重の集計", font14, Brushes.Black, pos, sf)

        sf.Alignment = StringAlignment.Near     'StringAlignment.Near:左寄せ、StringAlignment.Far:右寄せ、StringAlignment.Center:中央寄せ
        sf.LineAlignment = StringAlignment.Near 'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ

        '項目
        pos.X = e.PageSettings.Margins.Left + 15 / 0.254F
        pos.Y = pos.Y + font11.GetHeight + 25
        e.Graphics.DrawString("荷重集計表", font11, Brushes.Black, pos, sf)

        '---------------------------------------------------------------------
        '表の作成
        p1.X = e.PageSettings.Margins.Left + 15 / 0.254F
        ' The top rule sits just under the caption, starting 15 mm in and running 140 mm, which is
        ' the width of seven 20 mm columns.
        p1.Y = pos.Y + font11.GetHeight + 2
        p2.X = p1.X + 140 / 0.254F
        p2.Y = p1.Y
        e.Graphics.DrawLine(pen, p1, p2) '一番上の横線

        Dim str As String
        Dim i As Short = 0
        ' Two font heights are left for the header row. The loop then draws Rows.Count + 1 rules,
        ' each font11 height + 7 below the last: the bottom of the header and then the bottom of
        ' each data row. With 3 rows that makes 4 rules; with an empty table, Do...Loop Until
        ' still runs once and draws only the header's bottom rule.
        p1.Y = p1.Y + font11.GetHeight * 2
        p2.Y = p1.Y
        '罫線の描画(横)
        Do
            e.Graphics.DrawLine(pen, p1, p2)
            i += 1
            '次の罫線の位置
            p1.Y = p1.Y + font11.GetHeight + 7
            p2.Y = p1.Y
        Loop Until i > My.Forms.Form1.荷重集計Table.Rows.Count

        '罫線の描画(縦)
        i = 0
        ' The vertical rules run from the top rule down to the last horizontal rule, with the
        ' height rebuilt from the same header and row sizes. p2.Y keeps this bottom edge and is
        ' later used to place the text under the table.
        p1.Y = pos.Y + font11.GetHeight + 2
        p2.Y = p1.Y + CInt(font11.GetHeight * 2) + My.Forms.Form1.荷重集計Table.Rows.Count * CInt(font11.GetHeight + 7)
        ' Columns.Count + 1 rules are drawn 20 mm apart, starting from pos.X, which still holds
        ' the 15 mm caption indent and so matches the top rule's start. With seven columns, the
        ' last rule lands at 140 mm, where the horizontal rules end.
        Do Until i > My.Forms.Form1.荷重集計Table.Columns.Count
            p1.X = pos.X + i * 20 / 0.254F
            p2.X = p1.X
            e.Graphics.DrawLine(pen, p1, p2)
            i += 1
        Loop
        '---------------------------------------------------------------------
        'セルの記述
        'フォーマットを変更
        sf.Alignment = StringAlignment.Center     'StringAlignment.Near:左寄せ、StringAlignment.Far:右寄せ、StringAlignment.Center:中央寄せ
        sf.LineAlignment = StringAlignment.Center 'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ

        '項目
        pos.X = e.PageSettings.Margins.Left + 25.0 / 0.254F
        ' p1.Y still holds the top rule, so one font height down is the middle of the two-height
        ' header. The first caption is centred 25 mm in, which is the middle of the first 20 mm
        ' column, and each later caption steps 20 mm to the right.
        pos.Y = p1.Y + font11.GetHeight
        e.Graphics.DrawString("種 別", font10, Brushes.Black, pos, sf)

        pos.X = pos.X + 20 / 0.254F

        ' Each quantity is written as two stacked lines around the header middle: the symbol with
        ' LineAlignment Far, so it ends at the middle, then its unit with Near, so it starts
        ' there.
        sf.LineAlignment = StringAlignment.Far          'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ


        '項目
        e.Graphics.DrawString("V", font10, Brushes.Black, pos, sf)
        sf.LineAlignment = StringAlignment.Near          'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ


        '項目
        e.Graphics.DrawString("(kN/m)", font10, Brushes.Black, pos, sf)

        pos.X = pos.X + 20 / 0.254F
        sf.LineAlignment = StringAlignment.Far          'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ

        '項目
        e.Graphics.DrawString("H", font10, Brushes.Black, pos, sf)
        sf.LineAlignment = StringAlignment.Near          'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ


        '項目
        e.Graphics.DrawString("(kN/m)", font10, Brushes.Black, pos, sf)

        pos.X = pos.X + 20 / 0.254F
        '項目
        sf.LineAlignment = StringAlignment.Far          'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ
        '項目
        e.Graphics.DrawString("x", font10, Brushes.Black, pos, sf)
        '項目
        sf.LineAlignment = StringAlignment.Near          'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ
        '項目
        e.Graphics.DrawString("(m)", font10, Brushes.Black, pos, sf)

        pos.X = pos.X + 20 / 0.254F
        sf.LineAlignment = StringAlignment.Far          'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ

        '項目
        e.Graphics.DrawString("y", font10, Brushes.Black, pos, sf)
        sf.LineAlignment = StringAlignment.Near          'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ
        '項目
        e.Graphics.DrawString("(m)", font10, Brushes.Black, pos, sf)

        pos.X = pos.X + 20 / 0.254F
        sf.LineAlignment = StringAlignment.Far          'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ
        '項目
        e.Graphics.DrawString("V・x", font10, Brushes.Black, pos, sf)
        sf.LineAlignment = StringAlignment.Near          'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ
        '項目
        e.Graphics.DrawString("(kN・m/m)", font10, Brushes.Black, pos, sf)


        pos.X = pos.X + 20 / 0.254F
        sf.LineAlignment = StringAlignment.Far          'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ
        '項目
        e.Graphics.DrawString("H・y", font10, Brushes.Black, pos, sf)
        sf.LineAlignment = StringAlignment.Near          'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ
        '項目
        e.Graphics.DrawString("(kN・m/m)", font10, Brushes.Black, pos, sf)
        '------------------------------------------------------------------------------------------------------------------
        '値の書き込み
        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Center

        ' Each data cell is anchored at the right edge of its column (15 mm + 20 mm·(j+1), so 35
        ' mm for column 0) and at the vertical centre of its row, which is the header height plus
        ' half a row plus i rows. For row 1 with a line height of 18 (rows 25 tall), Y is p1.Y +
        ' 36 + 12.5 + 25 = p1.Y + 73.5.
        i = 0
        Do Until i >= My.Forms.Form1.荷重集計Table.Rows.Count
            Dim j As Short = 0
            pos.X = e.PageSettings.Margins.Left + 35 / 0.254F
            pos.Y = p1.Y + font11.GetHeight * 2 + (font11.GetHeight + 7) / 2 + (font11.GetHeight + 7) * i

            Do Until j >= My.Forms.Form1.荷重集計Table.Columns.Count
                'DBNull判定
                pos.X = e.PageSettings.Margins.Left + 35 / 0.254F + j * 20 / 0.254F
                ' DBNull cells are skipped and left blank; every other cell is drawn.
                If IsDBNull(My.Forms.Form1.荷重集計Table.Rows(i).Item(j)) Then
                Else

                    ' Column 0 is drawn as text centred 10 mm left of the right edge, in the
                    ' middle of the first column. The other columns are formatted with three
                    ' decimals and thousands separators and right-aligned against the column
                    ' border. The alignment is set again for each cell because both branches share
                    ' sf.
                    If j = 0 Then
                        'String変換
                        sf.Alignment = StringAlignment.Center
                        str = My.Forms.Form1.荷重集計Table.Rows(i).Item(j)
                        '文字のDraw
                        e.Graphics.DrawString(str, font10, Brushes.Black, pos.X - (10 / 0.254F), pos.Y, sf)
                    Else
                        sf.Alignment = StringAlignment.Far
                        str = Format(My.Forms.Form1.荷重集計Table.Rows(i).Item(j), "#,##0.000")
                        '文字のDraw
                        e.Graphics.DrawString(str, font10, Brushes.Black, pos, sf)
                    End If
                End If
                j += 1
            Loop
            i += 1
        Loop
        '------------------------------------------------------------------------------------------------------------------
        sf.Alignment = StringAlignment.Near     'StringAlignment.Near:左寄せ、StringAlignment.Far:右寄せ、StringAlignment.Center:中央寄せ
        sf.LineAlignment = StringAlignment.Near 'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ

        '項目
        pos.X = e.PageSettings.Margins.Left + 15 / 0.254F
        ' p2.Y is still the bottom of the vertical rules, so the formula block always starts three
        ' font heights below the table, whatever its row count.
        pos.Y = p2.Y + font11.GetHeight * 3
        e.Graphics.DrawString("合力の作用位置 ：ｄ ＝", font11, Brushes.Black, pos, sf)
        '---------------------------------------------------------------------
        '式の作成
        p1.X = e.PageSettings.Margins.Left + 60 / 0.254F
        ' The fraction bar is set half a line plus 3 below the label's top, roughly level with the
        ' label's middle. The numerator is drawn with Far above the bar and the denominator with
        ' Near below it, both centred on the bar's midpoint.
        p1.Y = pos.Y + font11.GetHeight / 2 + 3
        p2.X = e.PageSettings.Margins.Left + 100 / 0.254F
        p2.Y = p1.Y
        e.Graphics.DrawLine(pen, p1, p2) '分子の横線
        '---------------------------------------------------------------------
        '値：分子の描画
        ''フォーマットを変更
        sf.Alignment = StringAlignment.Center     'StringAlignment.Near:左寄せ、StringAlignment.Far:右寄せ、StringAlignment.Center:中央寄せ
        sf.LineAlignment = StringAlignment.Far 'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ

        pos.X = p1.X + (p2.X - p1.X) / 2
        pos.Y = p1.Y

        str = "Σ（Ｖ・ｘ）－Σ（Ｈ・ｙ）"
        e.Graphics.DrawString(str, font11, Brushes.Black, pos, sf)

        sf.LineAlignment = StringAlignment.Near 'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ

        '項目
        str = "ΣＶ"
        e.Graphics.DrawString(str, font11, Brushes.Black, pos, sf)

        sf.LineAlignment = StringAlignment.Center

        ' Each further line of the working sits three font heights below the previous bar, with
        ' "＝" centred at 55 mm, just left of the expression, which starts at 60 mm.
        pos.X = e.PageSettings.Margins.Left + 55 / 0.254F
        pos.Y = p1.Y + font11.GetHeight * 3
        e.Graphics.DrawString("＝", font11, Brushes.Black, pos, sf)

        ' p1 moves down with the "＝" so the numeric fraction bar lies on the same line; this bar
        ' is 45 mm long, against 40 mm for the symbolic one.
        p1.Y = p1.Y + font11.GetHeight * 3

        p2.X = p1.X + 45 / 0.254F
        p2.Y = p1.Y
        e.Graphics.DrawLine(pen, p1, p2) '分数の横線
        '---------------------------------------------------------------------
        '値：分数の描画
        sf.Alignment = StringAlignment.Center    'StringAlignment.Near:左寄せ、StringAlignment.Far:右寄せ、StringAlignment.Center:中央寄せ
        sf.LineAlignment = StringAlignment.Far      'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ

        pos.X = p1.X + (p2.X - p1.X) / 2
        pos.Y = p1.Y

        ' The numbers are formatted from 計算結果.荷重集計, and d is printed as stored, not recalculated
        ' from them. For example, ΣVx 30.000, ΣHy 6.000 and ΣV 40.000 read as (30.000－6.000) over
        ' 40.000, which corresponds to d = 0.600.
        str = "(" & Format(計算結果.荷重集計.ΣVx, "#,##0.000") & "－" & Format(計算結果.荷重集計.ΣHy, "#,##0.000") & ")"
        e.Graphics.DrawString(str, font11, Brushes.Black, pos, sf)

        sf.LineAlignment = StringAlignment.Near

        str = Format(計算結果.荷重集計.ΣV, "#,##0.000")
        e.Graphics.DrawString(str, font11, Brushes.Black, pos, sf)

        sf.LineAlignment = StringAlignment.Center

        pos.X = e.PageSettings.Margins.Left + 55 / 0.254F
        pos.Y = p1.Y + font11.GetHeight * 3
        e.Graphics.DrawString("＝", font11, Brushes.Black, pos, sf)


        '---------------------------------------------------------------------
        '値：かっこ外の描画
        sf.Alignment = StringAlignment.Near     'StringAlignment.Near:左寄せ、StringAlignment.Far:右寄せ、StringAlignment.Center:中央寄せ

        ' pos.Y is left on the "＝" line and LineAlignment is still Center, so the value of d is
        ' centred vertically on the same line as the "＝".
        pos.X = e.PageSettings.Margins.Left + 60 / 0.254F
        str = Format(計算結果.荷重集計.d, "#,##0.000") & "m"
        e.Graphics.DrawString(str, font11, Brushes.Black, pos, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Near

        pos.X = e.PageSettings.Margins.Left + 15 / 0.254F
        ' The next block starts from pos.Y, the centre line of the d result rather than a bar
        ' position, so its spacing depends on the d block above it.
        pos.Y = pos.Y + font11.GetHeight + 25

        e.Graphics.DrawString("荷重の偏心量 　 ：ｅ ＝", font11, Brushes.Black, pos, sf)

        p1.X = e.PageSettings.Margins.Left + 60 / 0.254F
        p1.Y = pos.Y + font11.GetHeight / 2 + 3
        ' The B/2 fraction uses a 10 mm bar; "－ｄ" is placed 2 units right of the bar's end and
        ' centred on it vertically.
        p2.X = e.PageSettings.Margins.Left + 70 / 0.254F
        p2.Y = p1.Y
        e.Graphics.DrawLine(pen, p1, p2) '分子の横線

        '分数の描画
        sf.Alignment = StringAlignment.Center           'StringAlignment.Near:左寄せ、StringAlignment.Far:右寄せ、StringAlignment.Center:中央寄せ
        sf.LineAlignment = StringAlignment.Far 'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ

        pos.X = p1.X + (p2.X - p1.X) / 2
        pos.Y = p1.Y

        e.Graphics.DrawString("Ｂ", font11, Brushes.Black, pos, sf)

        sf.LineAlignment = StringAlignment.Near         'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ

        e.Graphics.DrawString("２", font11, Brushes.Black, pos, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center

        pos.X = p2.X + 2
        pos.Y = p2.Y
        e.Graphics.DrawString("－ｄ", font11, Brushes.Black, pos, sf)

        '値の描画
        sf.Alignment = StringAlignment.Center

        pos.X = e.PageSettings.Margins.Left + 55 / 0.254F
        pos.Y = p1.Y + font11.GetHeight * 3

        e.Graphics.DrawString("＝", font11, Brushes.Black, pos, sf)

        p1.Y = p1.Y + font11.GetHeight * 3

        ' The numeric bar is 15 mm long. B comes from 計算条件.擁壁形状.底幅, while d and e come from 計算結果.
        ' For example, B 1.800 and d 0.600 read as 1.800 over 2 followed by －0.600, which
        ' corresponds to an e of 0.300.
        p2.X = p1.X + 15 / 0.254F
        p2.Y = p1.Y

        e.Graphics.DrawLine(pen, p1, p2) '分数の横線

        ''フォーマットを変更
        sf.Alignment = StringAlignment.Center   'StringAlignment.Near:左寄せ、StringAlignment.Far:右寄せ、StringAlignment.Center:中央寄せ
        sf.LineAlignment = StringAlignment.Far 'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ

        pos.X = p1.X + (p2.X - p1.X) / 2
        pos.Y = p1.Y
        str = Format(計算条件.擁壁形状.底幅, "#,##0.000")
        e.Graphics.DrawString(str, font11, Brushes.Black, pos, sf)
        sf.LineAlignment = StringAlignment.Near

        e.Graphics.DrawString("2", font11, Brushes.Black, pos, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center

        pos.X = p2.X + 2
        pos.Y = p2.Y
        str = "－" & Format(計算結果.荷重集計.d, "#,##0.000")

        e.Graphics.DrawString(str, font11, Brushes.Black, pos, sf)

        '値の描画
        sf.Alignment = StringAlignment.Center

        pos.X = e.PageSettings.Margins.Left + 55 / 0.254F
        pos.Y = p1.Y + font11.GetHeight * 3

        e.Graphics.DrawString("＝", font11, Brushes.Black, pos, sf)

        sf.Alignment = StringAlignment.Near

        pos.X = e.PageSettings.Margins.Left + 60 / 0.254F
        str = Format(計算結果.荷重集計.e, "#,##0.000") & "m"
        e.Graphics.DrawString(str, font11, Brushes.Black, pos, sf)
        '---------------------------------------------------------------------
        If 計算条件.指針 = 1 Then
            ' The effective loading width block is printed only when 指針 is 1; for any other value,
            ' the page ends after e.
            sf.Alignment = StringAlignment.Near     'StringAlignment.Near:左寄せ、StringAlignment.Far:右寄せ、StringAlignment.Center:中央寄せ
            sf.LineAlignment = StringAlignment.Near 'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ

            pos.X = e.PageSettings.Margins.Left + 15 / 0.254F
            pos.Y = pos.Y + font11.GetHeight + 25
            '項目
            str = "擁壁底面の有効載荷幅：Ｂｅ"
            ' The formula after this label is shifted right by roughly the label's width, counting
            ' each character as one font height wide, which suits its full-width characters. The
            ' 13 characters give a shift of 12.5 heights.
            e.Graphics.DrawString(str, font11, Brushes.Black, pos, sf)
            '項目
            pos.X = pos.X + (font11.GetHeight * str.Length - font11.GetHeight / 2)

            str = "＝ Ｂ－２・ｅ"
            e.Graphics.DrawString(str, font11, Brushes.Black, pos, sf)

            ' Be = B − 2|e|. With B = 1.800 and e = ±0.300, Be is 1.200. The value printed below
            ' comes from 安定結果, not from this string.
            str = "＝" & Format(計算条件.擁壁形状.底幅, "#,##0.000") & "－2×" & Format(Math.Abs(計算結果.荷重集計.e), "#,##0.000")
            ' The two following lines keep the same X, so their "＝" signs line up under the one in
            ' "＝ Ｂ－２・ｅ".
            pos.Y = pos.Y + font11.GetHeight + 15
            e.Graphics.DrawString(str, font11, Brushes.Black, pos, sf)

            str = "＝" & Format(計算結果.安定結果.Be, "#,##0.000") & "m"
            pos.Y = pos.Y + font11.GetHeight + 15
            e.Graphics.DrawString(str, font11, Brushes.Black, pos, sf)
        End If

        ' The pens, fonts and StringFormat are created on every call and released here;
        ' Brushes.Black is the shared library brush and is not disposed.
        pen.Dispose()
        font16.Dispose()
        font14.Dispose()
        font11.Dispose()
        font10.Dispose()
        sf.Dispose()
    End Sub


    '************************************************************************************
    '機能：偏心図を描画する
    '引数：計算条件-計算条件,計算結果-計算結果
    '戻値：なし
    '************************************************************************************
    Private Sub 偏心図面描画(ByRef 計算条件 As Class1.計算条件, ByRef 計算結果 As Class1.計算結果, ByRef e As PrintPageEventArgs)

        '線描画用ペン
        Dim pen2 As New Pen(Brushes.Black, 1)
        Dim pen3 As New Pen(Brushes.Black, 2) '構造部描画用
        ' pen4 draws the dimension lines. Arrow caps are added to it further down, so every line
        ' drawn with it after that point gets arrowheads at both ends.
        Dim pen4 As New Pen(Brushes.Black, 1)

        Dim pos1 As New Point
        Dim pos2 As New Point
        Dim pos3 As New Point

        'フォント
        Dim font9 As New Font("ＭＳ　ゴシック", 10)

        '文字表示用書式フォーマット
        Dim sf As New StringFormat()
        Dim h As Single = 3   '荷重の入力高さ [m]

        Dim fs As Class1.形状

        Dim k1 As Single
        Dim θ1 As Single

        ' Scale is page units per metre: 80 hundredths of an inch, about 20.3 mm per metre, so the
        ' 1.8 m base is 144 units long.
        Dim Scale As Single = 80

        ' The figure is a schematic drawn from these fixed dimensions, not from 計算条件.擁壁形状. Its
        ' base width agrees with them because 壁高·(前Ｎ+背Ｎ) + 天幅 = 2.5·0.6 + 0.3 = 1.8 = 底幅.
        fs.天幅 = 0.3   '擁壁天幅 [m]
        fs.壁高 = 2.5   '壁高 [m]
        fs.底幅 = 1.8   '底幅 [m]
        fs.前Ｎ = 0.3   '前部法勾配 [-]
        fs.背Ｎ = 0.3   '後部法勾配 [-]
        fs.盛高 = 0.5   '盛土高 [m]
        fs.盛Ｎ = 1.5   '盛土法勾配 [-]

        Dim pi As Single = Math.PI 'π


        '指向角(正面または部分図)
        Dim 指向角 As Short
        ' 指向角 flips the 10 mm offset of the base line from MarginBounds.Height: the base sits 10
        ' mm above it when 指針 is 0 and 10 mm below it otherwise.
        If 計算条件.指針 = 0 Then
            指向角 = 1
        Else
            指向角 = -1
        End If

        '左下から反時計回りで描画
        pos1.X = e.PageSettings.Margins.Left + 15 / 0.254F
        ' The outline goes counter-clockwise from the lower-left corner. The front face rises 壁高
        ' (200 units) while moving right by 壁高·前Ｎ (2.5·0.3·80 = 60 units), the crest is 24 units,
        ' and the back face drops 60 units back to base level.
        pos1.Y = e.MarginBounds.Height - 10 * 指向角 / 0.254F

        pos2.X = pos1.X + fs.壁高 * fs.前Ｎ * Scale
        pos2.Y = pos1.Y - fs.壁高 * Scale

        e.Graphics.DrawLine(pen3, pos1, pos2) '擁壁前面

        ' k1 keeps the base-line Y before pos1 is overwritten; every later mark in the figure is
        ' measured up or down from it.
        k1 = pos1.Y
        pos1 = pos2
        pos2.X = pos1.X + fs.天幅 * Scale
        e.Graphics.DrawLine(pen3, pos1, pos2) '擁壁天端

        pos1 = pos2
        pos2.X = pos1.X + fs.壁高 * fs.背Ｎ * Scale
        pos2.Y = e.MarginBounds.Height - 10 * 指向角 / 0.254F
        e.Graphics.DrawLine(pen3, pos1, pos2) '擁壁背面

        '底版
        pos1.X = e.PageSettings.Margins.Left + 15 / 0.254F
        ' The base closes the outline from the lower-left corner to where the back face ended, at
        ' 60 + 24 + 60 = 144 units, which equals the 底幅·Scale used for the B dimensions.
        pos1.Y = e.MarginBounds.Height - 10 * 指向角 / 0.254F
        e.Graphics.DrawLine(pen3, pos1, pos2) '擁壁底版

        '盛土部の描画
        pos1.X = e.PageSettings.Margins.Left + 15 / 0.254F + (fs.壁高 * fs.前Ｎ + fs.天幅) * Scale
        ' The fill slope starts at the top of the back face, (0.75 + 0.3)·80 = 84 units from the
        ' left. It rises 盛高 (40 units) over 盛高·盛Ｎ (60 units) and then runs 1 m (80 units) flat.
        pos1.Y = e.MarginBounds.Height - 10 * 指向角 / 0.254F - fs.壁高 * Scale

        pos2.X = pos1.X + fs.盛高 * fs.盛Ｎ * Scale
        pos2.Y = pos1.Y - fs.盛高 * Scale
        e.Graphics.DrawLine(pen3, pos1, pos2) '盛土斜面

        pos1 = pos2
        pos2.X = pos1.X + 1 * Scale
        e.Graphics.DrawLine(pen3, pos1, pos2) '盛土天端

        '底幅Ｂの二等分直線
        pos1.X = e.PageSettings.Margins.Left + 15 / 0.254F + fs.底幅 / 2 * Scale
        ' The dash-dot centre line at B/2, 72 units from the left, runs from 10 mm above the base
        ' to 5 mm below it.
        pos1.Y = k1 - 10 / 0.254F
        pos2.X = pos1.X
        pos2.Y = k1 + 5 / 0.254F
        pen2.DashStyle = Drawing2D.DashStyle.DashDot
        e.Graphics.DrawLine(pen2, pos1, pos2) '底幅二分割直線

        '合力の矢印
        θ1 = 60 * pi / 180
        ' The resultant arrow ends on the base at B/3 (48 units) and starts 10 mm higher and
        ' 10/tan 60° ≈ 5.8 mm further right, so it is inclined at 60° to the base. The arrowhead
        ' cap goes on the end point, at the base.
        pos1.X = e.PageSettings.Margins.Left + 15 / 0.254F + fs.底幅 / 3 * Scale + 10 / Math.Tan(θ1) / 0.254F
        pos1.Y = k1 - 10 / 0.254F
        pos2.X = e.PageSettings.Margins.Left + 15 / 0.254F + fs.底幅 / 3 * Scale
        pos2.Y = k1
        ' pen2 was just used for the dash-dot centre line, so its style is set back to Solid
        ' before the arrow is drawn.
        pen2.DashStyle = Drawing2D.DashStyle.Solid
        pen2.CustomEndCap = New Drawing2D.AdjustableArrowCap(10, 10, False)
        e.Graphics.DrawLine(pen2, pos1, pos2) 'モーメント

        'd
        pos1.X = e.PageSettings.Margins.Left + 15 / 0.254F
        ' h is used as millimetres here: the extension lines start 3 mm below the base.
        pos1.Y = k1 + h / 0.254F
        ' The extension lines at the left edge and at B run from 3 mm to 13 mm below the base,
        ' reaching the B dimension line. Those at B/3 and B/2 stop at 8 mm, the line carrying d, e
        ' and B/2.
        pos2.X = pos1.X
        pos2.Y = k1 + (10 + h) / 0.254F
        e.Graphics.DrawLine(pen4, pos1, pos2)

        'e
        pos1.X = e.PageSettings.Margins.Left + 15 / 0.254F + fs.底幅 / 3 * Scale
        ' pos1.Y is still 3 mm below the base from the d extension line, so only X changes for the
        ' e and B/2 marks.
        pos2.X = pos1.X
        pos2.Y = k1 + (5 + h) / 0.254F
        e.Graphics.DrawLine(pen4, pos1, pos2) '偏心量e

        'Ｂ／２
        pos1.X = e.PageSettings.Margins.Left + 15 / 0.254F + fs.底幅 / 2 * Scale
        pos2.X = pos1.X
        e.Graphics.DrawLine(pen4, pos1, pos2) 'Ｂ／２

        'Ｂ
        pos1.X = e.PageSettings.Margins.Left + 15 / 0.254F + fs.底幅 * Scale
        pos2.X = pos1.X
        pos2.Y = k1 + (10 + h) / 0.254F
        e.Graphics.DrawLine(pen4, pos1, pos2)

        'ｄ
        pen4.CustomStartCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        pen4.CustomEndCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        pos1.X = e.PageSettings.Margins.Left + 15 / 0.254F
        pos1.Y = k1 + (5 + h) / 0.254F
        ' Dimension d spans 0 to B/3, e spans B/3 to B/2, and B/2 spans B/2 to B; in this figure
        ' they are 48, 24 and 72 units long.
        pos2.X = pos1.X + fs.底幅 / 3 * Scale
        pos2.Y = pos1.Y
        e.Graphics.DrawLine(pen4, pos1, pos2)

        'ｅ
        pos1.X = pos2.X
        pos2.X = e.PageSettings.Margins.Left + 15 / 0.254F + fs.底幅 / 2 * Scale
        e.Graphics.DrawLine(pen4, pos1, pos2)

        'Ｂ／２
        pos1.X = pos2.X
        pos2.X = e.PageSettings.Margins.Left + 15 / 0.254F + fs.底幅 * Scale
        e.Graphics.DrawLine(pen4, pos1, pos2)

        'Ｂ
        pos1.X = e.PageSettings.Margins.Left + 15 / 0.254F
        pos1.Y = k1 + (10 + h) / 0.254F
        pos2.X = e.PageSettings.Margins.Left + 15 / 0.254F + fs.底幅 * Scale
        pos2.Y = pos1.Y
        e.Graphics.DrawLine(pen4, pos1, pos2)

        '寸法の文字
        sf.Alignment = StringAlignment.Center           'StringAlignment.Near:左寄せ、StringAlignment.Far:右寄せ、StringAlignment.Center:中央寄せ
        ' Center/Far alignment puts each label just above its dimension line at the midpoint of
        ' its span. d sits at B/6 (24 units), e at (B/3 + B/2)/2 = 60 units, B/2 at 3B/4 = 108
        ' units, and B at B/2 on the 13 mm line.
        sf.LineAlignment = StringAlignment.Far          'StringAlignment.Near:上寄せ、StringAlignment.Far:下寄せ、StringAlignment.Center:中央寄せ
        pos3.X = e.PageSettings.Margins.Left + 15 / 0.254F + (fs.底幅 / 3) / 2 * Scale
        pos3.Y = k1 + (5 + h) / 0.254F
        e.Graphics.DrawString("ｄ", font9, Brushes.Black, pos3, sf)
        pos3.X = e.PageSettings.Margins.Left + 15 / 0.254F + (fs.底幅 / 3 + ((fs.底幅 / 2 - fs.底幅 / 3) / 2)) * Scale
        e.Graphics.DrawString("ｅ", font9, Brushes.Black, pos3, sf)
        pos3.X = e.PageSettings.Margins.Left + 15 / 0.254F + (fs.底幅 / 2 + ((fs.底幅 - fs.底幅 / 2) / 2)) * Scale
        e.Graphics.DrawString("Ｂ／２", font9, Brushes.Black, pos3, sf)
        pos3.X = e.PageSettings.Margins.Left + 15 / 0.254F + fs.底幅 / 2 * Scale
        pos3.Y = k1 + (10 + h) / 0.254F
        e.Graphics.DrawString("Ｂ", font9, Brushes.Black, pos3, sf)
        ' Ｒ is placed at B/2, 10 mm above the base with Far alignment, so it sits just above the
        ' arrow's tail at about 71 units (48 + 5.8 mm).
        pos3.X = e.PageSettings.Margins.Left + 15 / 0.254F + fs.底幅 / 2 * Scale
        pos3.Y = k1 - 10 / 0.254F
        e.Graphics.DrawString("Ｒ", font9, Brushes.Black, pos3, sf)

        pen2.Dispose()
        pen3.Dispose()
        pen4.Dispose()

        font9.Dispose()

        sf.Dispose()
    End Sub
End Module
