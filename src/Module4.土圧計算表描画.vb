' Renders the active earth pressure results onto a printed page with GDI+, as two page layouts: a
' trial wedge table followed by the largest resultant and its components, and a sheet showing
' where that resultant acts. Both routines take the page's Graphics and margins from the
' PrintPageEventArgs and read values from 計算結果.主働土圧 and the wall geometry in 計算条件, while the table
' rows come from 土圧解析Table on Form1. Every printed result is read from a stored field, and the
' formula lines only substitute inputs into text, so the calculation must be finished before
' either routine runs. Each routine starts drawing at Margins.Top, so drawing both on one page
' would overlap. Each creates its own pen, fonts and StringFormat and disposes them at its end.
Partial Module Module4

    ''' <summary>
    ''' Draws the trial wedge table, one row per 土圧解析Table row, then the summary of the largest
    ''' resultant and its vertical and horizontal components. Positions are offsets from the page
    ''' margins in the same units, and columns step by 20 / 0.254, so each column is 78.74 units
    ''' wide.
    ''' </summary>
    Private Sub 土圧計算表描画(ByRef 計算条件 As Class1.計算条件, ByRef 計算結果 As Class1.計算結果, ByRef e As System.Drawing.Printing.PrintPageEventArgs)

        Dim Keta As Short
        Dim p1 As New Point
        Dim p2 As New Point
        Dim p3 As New Point
        Dim OutPutString As String
        '表の線を描画するペン
        Dim pen As New Pen(Brushes.Black, 1)
        '描画に使用するフォントの作成
        Dim Font_11 As New Font("ＭＳ　ゴシック", 11)
        Dim Font_10 As New Font("ＭＳ　ゴシック", 10)
        '表示文字の位置を設定する
        Dim sf As New StringFormat()

        Dim pi As Single = Math.PI
        ' Converts the back slope ratio 背Ｎ to an angle in degrees, e.g. 背Ｎ = 0.3 gives atan(0.3) =
        ' 0.2915 rad = 16.699°.
        Dim α As Single = Math.Atan(計算条件.擁壁形状.背Ｎ / 1) * (180 / pi)
        ' Wall friction angle is two thirds of φ, e.g. φ = 30 gives δ = 20.000; α and δ appear
        ' only in the printed substitution text below.
        Dim δ As Single = 2 / 3 * 計算条件.裏込土.φ


        '次の行から印刷
        '項目名の設定
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Near

        ' The table's left edge; the title, grid lines, header centres and data right edges are
        ' all offsets from this same 59.055115.
        p1.X = e.PageSettings.Margins.Left + 59.055115F

        p1.Y = e.PageSettings.Margins.Top
        e.Graphics.DrawString("土圧計算結果表", Font_11, Brushes.Black, p1, sf)

        Dim i As Int16 = 0
        p2.X = p1.X
        p2.Y = p1.Y + Font_10.GetHeight

        p3.X = p2.X + 551.1811F
        p3.Y = p2.Y
        ' Draws Rows.Count + 2 horizontal lines spaced Font_10 height + 7 apart: the top of the
        ' header row, the line under it, and one under each data row. With 3 rows, i runs 0 to 4
        ' and the post-test ends the loop at i = 5.
        Do
            e.Graphics.DrawLine(pen, p2, p3)
            i += 1
            p2.Y = p2.Y + Font_10.GetHeight + 7
            p3.Y = p2.Y
        Loop Until i > My.Forms.Form1.土圧解析Table.Rows.Count + 1
        i = 0
        p2.Y = e.PageSettings.Margins.Top + Font_10.GetHeight
        ' p3.Y is left at the table's bottom by this step, and the summary further down positions
        ' itself from it, so nothing in between may change p3.
        p3.Y = p2.Y + (My.Forms.Form1.土圧解析Table.Rows.Count + 1) * CInt(Font_10.GetHeight + 7)
        ' Draws Columns.Count + 1 vertical lines, one at each column border, i × 78.74 units apart
        ' from the left edge.
        Do Until i > My.Forms.Form1.土圧解析Table.Columns.Count
            p2.X = p1.X + i * 20 / 0.254F
            p3.X = p2.X
            e.Graphics.DrawLine(pen, p2, p3)
            i += 1
        Loop


        'データ部の印字
        '項目名の設定
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        ' 98.42519 is the left edge plus half a column (59.055 + 39.37), so with Center alignment
        ' each label sits mid-column. The seven labels are fixed, so they match the grid only when
        ' the table has seven columns.
        p1.X = e.PageSettings.Margins.Left + 98.42519F
        p1.Y = e.PageSettings.Margins.Top + Font_10.GetHeight + 7 + 5
        e.Graphics.DrawString("ω°", Font_10, Brushes.Black, p1, sf)
        p1.X = p1.X + 78.74016F
        e.Graphics.DrawString("b1(m)", Font_10, Brushes.Black, p1, sf)
        p1.X = p1.X + 78.74016F
        e.Graphics.DrawString("b2(m)", Font_10, Brushes.Black, p1, sf)

        p1.X = p1.X + 78.74016F
        e.Graphics.DrawString("b3(m)", Font_10, Brushes.Black, p1, sf)

        p1.X = p1.X + 78.74016F
        e.Graphics.DrawString("L(m)", Font_10, Brushes.Black, p1, sf)

        p1.X = p1.X + 78.74016F
        e.Graphics.DrawString("W(kN/m)", Font_10, Brushes.Black, p1, sf)

        p1.X = p1.X + 78.74016F
        e.Graphics.DrawString("P(kN/m)", Font_10, Brushes.Black, p1, sf)

        'データの設定
        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Center


        ' Starts one row above the first data row, because each pass adds the row step before
        ' drawing; the first row therefore lands one step below the header labels.
        i = 0 : p1.Y = e.PageSettings.Margins.Top + Font_10.GetHeight + 12
        Do Until i >= My.Forms.Form1.土圧解析Table.Rows.Count

            Keta = 0  ' 整数型変数 keta を定義

            p1.X = e.PageSettings.Margins.Left + 137.79527F
            p1.Y = p1.Y + Font_10.GetHeight + 7

            Do Until Keta >= My.Forms.Form1.土圧解析Table.Columns.Count

                ' 137.79527 is the left edge plus one column width, the right border of column 0;
                ' with Far alignment each value ends at its column's right border, e.g. column 2
                ' ends at left + 59.055 + 3 × 78.74.
                p1.X = e.PageSettings.Margins.Left + 137.79527F + Keta * 20 / 0.254F
                ' Column 0 holds the angle and is printed as stored; the other columns get three
                ' decimals and a thousands separator, e.g. 1234.5 prints as 1,234.500.
                If Keta = 0 Then
                    OutPutString = My.Forms.Form1.土圧解析Table.Rows(i).Item(Keta)

                Else
                    OutPutString = Format(My.Forms.Form1.土圧解析Table.Rows(i).Item(Keta), "#,##0.000")

                End If

                e.Graphics.DrawString(OutPutString, Font_10, Brushes.Black, p1, sf)
                Keta = Keta + 1
            Loop
            i = i + 1

        Loop
        'データの設定番号2
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Near
        p1.X = e.PageSettings.Margins.Left + 59.055115F
        ' The summary begins below the table's bottom edge, taken from p3.Y as left by the
        ' vertical-line loop.
        p1.Y = p3.Y + Font_11.GetHeight + 30
        e.Graphics.DrawString("最大合力時のすべり角：ωa", Font_11, Brushes.Black, p1, sf)
        sf.Alignment = StringAlignment.Far
        ' Every ＝ in the summary is right aligned at 295.27557, values are right aligned and units
        ' start 19.685 further right, so the rows line up as columns.
        p1.X = e.PageSettings.Margins.Left + 295.27557F
        e.Graphics.DrawString("＝", Font_11, Brushes.Black, p1, sf)

        sf.Alignment = StringAlignment.Far
        p1.X = e.PageSettings.Margins.Left + 354.3307F
        ' ω of the wedge at MaxIdx is converted from radians to degrees and rounded by CInt, e.g.
        ' 0.9599 rad → 55.0 → 55; CInt rounds halves to even.
        OutPutString = CInt(計算結果.主働土圧.楔土圧(計算結果.主働土圧.MaxIdx).ω * (180 / pi))
        e.Graphics.DrawString(OutPutString, Font_11, Brushes.Black, p1, sf)
        sf.Alignment = StringAlignment.Near
        p1.X = e.PageSettings.Margins.Left + 374.01575F
        e.Graphics.DrawString("°", Font_11, Brushes.Black, p1, sf)

        p1.X = e.PageSettings.Margins.Left + 59.055115F
        p1.Y = p1.Y + Font_11.GetHeight + 15
        e.Graphics.DrawString("土圧合力の最大値：Pamax", Font_11, Brushes.Black, p1, sf)
        sf.Alignment = StringAlignment.Far
        p1.X = e.PageSettings.Margins.Left + 295.27557F
        e.Graphics.DrawString("＝", Font_11, Brushes.Black, p1, sf)

        sf.Alignment = StringAlignment.Far
        p1.X = e.PageSettings.Margins.Left + 393.70078F
        ' Pamax is P of the wedge at MaxIdx, the same value repeated in the Pav and Pah
        ' substitution rows below.
        OutPutString = Format(計算結果.主働土圧.楔土圧(計算結果.主働土圧.MaxIdx).P, "#,##0.000")
        e.Graphics.DrawString(OutPutString, Font_11, Brushes.Black, p1, sf)
        sf.Alignment = StringAlignment.Near
        p1.X = e.PageSettings.Margins.Left + 413.3858F
        e.Graphics.DrawString("kN/m", Font_11, Brushes.Black, p1, sf)


        p1.X = e.PageSettings.Margins.Left + 59.055115F
        p1.Y = p1.Y + Font_11.GetHeight + 15
        e.Graphics.DrawString("主働土圧の鉛直成分：Pav", Font_11, Brushes.Black, p1, sf)
        sf.Alignment = StringAlignment.Far
        p1.X = e.PageSettings.Margins.Left + 295.27557F
        e.Graphics.DrawString("＝", Font_11, Brushes.Black, p1, sf)

        sf.Alignment = StringAlignment.Near
        p1.X = e.PageSettings.Margins.Left + 314.96063F
        ' Symbolic formula row, then a row of substituted numbers, then a row with the stored
        ' result; each row moves down Font_11 height + 15.
        OutPutString = "Ｐａ・ｓｉｎ（α＋δ）"
        e.Graphics.DrawString(OutPutString, Font_11, Brushes.Black, p1, sf)

        sf.Alignment = StringAlignment.Far
        p1.X = e.PageSettings.Margins.Left + 295.27557F
        p1.Y = p1.Y + Font_11.GetHeight + 15
        e.Graphics.DrawString("＝", Font_11, Brushes.Black, p1, sf)
        sf.Alignment = StringAlignment.Near
        p1.X = e.PageSettings.Margins.Left + 314.96063F
        OutPutString = Format(計算結果.主働土圧.楔土圧(計算結果.主働土圧.MaxIdx).P, "#,##0.000")
        ' Only the inputs are substituted here. The result on the next row comes from 主働土圧.Pav, so
        ' changing α or δ does not change it.
        OutPutString = OutPutString & "×" & "sin(" & Format(α, "0.000") & "＋" & Format(δ, "0.000") & ")"
        e.Graphics.DrawString(OutPutString, Font_11, Brushes.Black, p1, sf)

        sf.Alignment = StringAlignment.Far
        p1.X = e.PageSettings.Margins.Left + 295.27557F
        p1.Y = p1.Y + Font_11.GetHeight + 15
        e.Graphics.DrawString("＝", Font_11, Brushes.Black, p1, sf)
        sf.Alignment = StringAlignment.Far
        p1.X = e.PageSettings.Margins.Left + 393.70078F
        OutPutString = Format(計算結果.主働土圧.Pav, "#,##0.000")
        e.Graphics.DrawString(OutPutString, Font_11, Brushes.Black, p1, sf)
        sf.Alignment = StringAlignment.Near
        p1.X = e.PageSettings.Margins.Left + 413.3858F
        e.Graphics.DrawString("kN/m", Font_11, Brushes.Black, p1, sf)

        p1.X = e.PageSettings.Margins.Left + 59.055115F
        p1.Y = p1.Y + Font_11.GetHeight + 15
        e.Graphics.DrawString("主働土圧の水平成分：Pah", Font_11, Brushes.Black, p1, sf)
        sf.Alignment = StringAlignment.Far
        p1.X = e.PageSettings.Margins.Left + 295.27557F
        e.Graphics.DrawString("＝", Font_11, Brushes.Black, p1, sf)

        sf.Alignment = StringAlignment.Near
        p1.X = e.PageSettings.Margins.Left + 314.96063F
        OutPutString = "Ｐａ・ｃｏｓ（α＋δ）"
        e.Graphics.DrawString(OutPutString, Font_11, Brushes.Black, p1, sf)

        sf.Alignment = StringAlignment.Far
        p1.X = e.PageSettings.Margins.Left + 295.27557F
        p1.Y = p1.Y + Font_11.GetHeight + 15
        e.Graphics.DrawString("＝", Font_11, Brushes.Black, p1, sf)
        sf.Alignment = StringAlignment.Near
        p1.X = e.PageSettings.Margins.Left + 314.96063F
        OutPutString = Format(計算結果.主働土圧.楔土圧(計算結果.主働土圧.MaxIdx).P, "#,##0.000")
        ' Same substitution as the Pav row but with cos; α and δ are shown in degrees, e.g.
        ' 12.345×ｃｏｓ(16.699＋20.000).
        OutPutString = OutPutString & "×" & "ｃｏｓ(" & Format(α, "0.000") & "＋" & Format(δ, "0.000") & ")"
        e.Graphics.DrawString(OutPutString, Font_11, Brushes.Black, p1, sf)


        sf.Alignment = StringAlignment.Far
        p1.X = e.PageSettings.Margins.Left + 295.27557F
        p1.Y = p1.Y + Font_11.GetHeight + 15
        e.Graphics.DrawString("＝", Font_11, Brushes.Black, p1, sf)
        sf.Alignment = StringAlignment.Far
        p1.X = e.PageSettings.Margins.Left + 393.70078F
        OutPutString = Format(計算結果.主働土圧.Pah, "#,##0.000")
        e.Graphics.DrawString(OutPutString, Font_11, Brushes.Black, p1, sf)
        sf.Alignment = StringAlignment.Near
        p1.X = e.PageSettings.Margins.Left + 413.3858F
        e.Graphics.DrawString("kN/m", Font_11, Brushes.Black, p1, sf)

        ' These objects are created per call, so each call disposes its own before returning.
        pen.Dispose()
        Font_11.Dispose()
        Font_10.Dispose()
        sf.Dispose()
    End Sub

    ''' <summary>
    ''' Draws where the resultant acts: Ya as a stacked fraction H over 3, then with the wall height
    ''' substituted, then the stored Ya; and Xa as a formula, its substitution and the stored Xa.
    ''' </summary>
    Private Sub 土圧計算表描画２(ByRef 計算条件 As Class1.計算条件, ByRef 計算結果 As Class1.計算結果, ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim p1 As New Point
        Dim p2 As New Point
        Dim p3 As New Point
        Dim OutPutString As String
        '表の線を描画するペン
        Dim pen As New Pen(Brushes.Black, 1)
        '描画に使用するフォントの作成
        Dim Font_11 As New Font("ＭＳ　ゴシック", 11)
        '表示文字の位置を設定する
        Dim sf As New StringFormat()

        '項目名の設定
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Near

        p1.X = e.PageSettings.Margins.Left + 59.055115F

        p1.Y = e.PageSettings.Margins.Top
        e.Graphics.DrawString("土圧の作用位置", Font_11, Brushes.Black, p1, sf)

        p1.X = e.PageSettings.Margins.Left + 118.11023F
        p1.Y = p1.Y + Font_11.GetHeight + 15
        e.Graphics.DrawString("Ｙａ ＝", Font_11, Brushes.Black, p1, sf)

        ' Fraction bar 39.37 units wide; its midpoint is where H and ３ are centred.
        p2.X = e.PageSettings.Margins.Left + 177.16534F
        p2.Y = p1.Y + Font_11.GetHeight / 2 + 3

        p3.X = e.PageSettings.Margins.Left + 216.53543F
        p3.Y = p2.Y

        e.Graphics.DrawLine(pen, p2, p3)
        ' Far line alignment puts the text's bottom at the bar, so H sits above it; switching to
        ' Near then puts ３ just below it at the same point.
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far

        p1.X = p2.X + (p3.X - p2.X) / 2
        p1.Y = p2.Y
        e.Graphics.DrawString("Ｈ", Font_11, Brushes.Black, p1, sf)
        sf.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString("３", Font_11, Brushes.Black, p1, sf)


        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        p1.X = e.PageSettings.Margins.Left + 143.7007828154652
        ' This ＝ is centred vertically on the second fraction bar, which is placed three Font_11
        ' heights lower; p2.X is kept so both bars start at the same X.
        p1.Y = p2.Y + Font_11.GetHeight * 3

        e.Graphics.DrawString("＝", Font_11, Brushes.Black, p1, sf)


        p2.Y = p2.Y + Font_11.GetHeight * 3


        ' The second bar is 59.055 units wide, against 39.37 for the first.
        p3.X = p2.X + 59.055115F
        p3.Y = p2.Y
        e.Graphics.DrawLine(pen, p2, p3)
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far


        p1.X = p2.X + (p3.X - p2.X) / 2
        p1.Y = p2.Y
        ' Shows 壁高 over 3, but the result printed below is 主働土圧.Ya.
        e.Graphics.DrawString(Format(計算条件.擁壁形状.壁高, "#,##0.000"), Font_11, Brushes.Black, p1, sf)
        sf.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString("3", Font_11, Brushes.Black, p1, sf)


        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        p1.X = e.PageSettings.Margins.Left + 143.7007828154652
        ' The result row is another three heights down, with ＝ and the value both centred on that
        ' line.
        p1.Y = p2.Y + Font_11.GetHeight * 3

        e.Graphics.DrawString("＝", Font_11, Brushes.Black, p1, sf)

        p1.X = e.PageSettings.Margins.Left + 177.16534F
        OutPutString = Format(計算結果.主働土圧.Ya, "#,##0.000") & "m"
        e.Graphics.DrawString(OutPutString, Font_11, Brushes.Black, p1, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Near

        ' Returns to Near line alignment, so this row's Y is the text top rather than its centre.
        p1.X = e.PageSettings.Margins.Left + 118.11023F
        p1.Y = p1.Y + Font_11.GetHeight + 15
        e.Graphics.DrawString("Ｘａ ＝", Font_11, Brushes.Black, p1, sf)

        p1.X = e.PageSettings.Margins.Left + 177.16534F
        OutPutString = "Ｂ－背面勾配×Ｙａ"
        e.Graphics.DrawString(OutPutString, Font_11, Brushes.Black, p1, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        p1.X = e.PageSettings.Margins.Left + 143.7007828154652
        p1.Y = p1.Y + Font_11.GetHeight + 25

        e.Graphics.DrawString("＝", Font_11, Brushes.Black, p1, sf)
        p1.X = e.PageSettings.Margins.Left + 177.16534F
        ' Substitutes bottom width, back slope ratio and the stored Ya, e.g. 底幅 2.5, 背Ｎ 0.3, Ya
        ' 1.2 print as 2.500－0.300×1.200; 背Ｎ uses 0.000 with no thousands separator.
        OutPutString = Format(計算条件.擁壁形状.底幅, "#,##0.000") & "－" & Format(計算条件.擁壁形状.背Ｎ, "0.000") & "×" & Format(計算結果.主働土圧.Ya, "#,##0.000")
        e.Graphics.DrawString(OutPutString, Font_11, Brushes.Black, p1, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        p1.X = e.PageSettings.Margins.Left + 143.7007828154652
        p1.Y = p1.Y + Font_11.GetHeight + 25

        e.Graphics.DrawString("＝", Font_11, Brushes.Black, p1, sf)
        p1.X = e.PageSettings.Margins.Left + 177.16534F
        ' Xa is read from the stored result; the row above is display text only.
        OutPutString = Format(計算結果.主働土圧.Xa, "#,##0.000") & "m"
        e.Graphics.DrawString(OutPutString, Font_11, Brushes.Black, p1, sf)


        pen.Dispose()
        Font_11.Dispose()
        sf.Dispose()
    End Sub
End Module
