' Two routines draw the average shear stress check for a retaining wall onto a print page through
' the Graphics of a PrintPageEventArgs. The first draws a titled sketch: the wall outline, the
' base width d, the face angles β and γ, and the section where shear is checked. The second prints
' the formula τm = Sh/(b·d) and the definition of each symbol. It then prints the same formula
' filled in with values from 計算結果, the allowable stress τa worked out from 計算条件.Con.σck, and an
' OK/NG verdict. Every position is a fixed offset from the page margins, and the sketch sits above
' the formula block. Each routine creates and disposes its own pens, fonts and StringFormat, and
' the two share no state.
Imports System.Reflection

Imports Microsoft.VisualBasic.Devices
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Partial Module Module4

    '２）せん断応力度の検討
    Private Sub せん断応力度図描画(ByRef 計算条件 As 重力式擁壁.Class1.計算条件, ByRef 計算結果 As 重力式擁壁.Class1.計算結果, ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim Black_2 As New Pen(Brushes.Black, 2)
        ' 寸法線Pen is reused for the dimension lines, the arcs and the section line. Its caps and
        ' dash style are switched before each use.
        Dim 寸法線Pen As New Pen(Brushes.Black, 1)
        ' p, p1 and p2 are Points with Integer coordinates, so each Single sum assigned to them is
        ' rounded to a whole page unit.
        Dim p As New Point
        Dim p1 As New Point
        Dim p2 As New Point
        Dim sf As New StringFormat
        Dim f As New Font("ＭＳ　ゴシック", 14)
        ' f1.Size (11) also serves as a spacing unit: text widths and offsets below are estimated
        ' as character count times the font size.
        Dim f1 As New Font("ＭＳ　ゴシック", 11)
        Dim oRect As New Rectangle
        ' The sketch uses these fixed dimensions, not 計算条件, so its proportions stay the same for
        ' every input. With these values 壁高*(前Ｎ+背Ｎ)+天幅 = 2.5*0.6+0.3 = 1.8 = 底幅, so the drawn base
        ' and the d dimension have equal length.
        Dim 壁 As Class1.形状
        ' Each shape unit is drawn as 100 page units, so the wall height of 2.5 becomes 250.
        Dim スケール As Single = 100

        壁.天幅 = 0.3  '擁壁形状天幅
        壁.壁高 = 2.5  '擁壁形状高さ
        壁.底幅 = 1.8  '踏み幅
        壁.前Ｎ = 0.3  'N 前面
        壁.背Ｎ = 0.3  'N 背面
        壁.盛高 = 0  '盛土の水平高さ
        壁.盛Ｎ = 0  '盛土の勾配
        Dim pi As Single = Math.PI
        ' Face angles from the horizontal, in radians. With N = 0.3, atan(1/0.3) ≈ 1.279 rad,
        ' which is about 73.3°.
        Dim ベータ As Single = Math.Atan(1 / 壁.前Ｎ)
        Dim ガンマ As Single = Math.Atan(1 / 壁.背Ｎ)
        Dim str As String
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Near

        '===========================================
        '  タイトル描画
        '===========================================
        p2.X = e.PageSettings.Margins.Left + 39.37008F
        p2.Y = e.PageSettings.Margins.Top
        e.Graphics.DrawString("２）平均せん断応力度に対する安全性の照査", f, Brushes.Black, p2, sf)

        '===========================================
        '  外形点設定
        '===========================================
        p.X = e.PageSettings.Margins.Left + 78.74016F
        p.Y = e.MarginBounds.Height - 551.1811F
        p1.X = p.X + 壁.壁高 * 壁.前Ｎ * スケール
        p1.Y = p.Y - 壁.壁高 * スケール
        '壁　路面から高さ　壁高
        e.Graphics.DrawLine(Black_2, p, p1)
        ' Each segment starts where the previous one ended. For the crest only X changes, so p1.Y
        ' stays at the crest height.
        p = p1
        p1.X = p.X + 壁.天幅 * スケール
        e.Graphics.DrawLine(Black_2, p, p1)
        p = p1
        p1.X = p.X + 壁.壁高 * 壁.背Ｎ * スケール
        p1.Y = e.MarginBounds.Height - 551.1811F
        e.Graphics.DrawLine(Black_2, p, p1)
        ' p returns to the starting corner so the base line closes the outline over the full 180
        ' units.
        p.X = e.PageSettings.Margins.Left + 78.74016F
        p.Y = e.MarginBounds.Height - 551.1811F
        '路面
        e.Graphics.DrawLine(Black_2, p, p1)

        '===========================================
        '   壁座標矢印描画
        '===========================================
        p.X = e.PageSettings.Margins.Left + 78.74016F + (壁.壁高 * 壁.前Ｎ + 壁.天幅) * スケール
        p.Y = e.MarginBounds.Height - 551.1811F - 壁.壁高 * スケール
        p1.X = p.X + 1 * スケール
        p1.Y = p.Y
        e.Graphics.DrawLine(Black_2, p, p1)
        '踏み幅
        p.X = e.PageSettings.Margins.Left + 78.74016F
        p.Y = e.MarginBounds.Height - 531.49603F
        p1.X = p.X
        p1.Y = p.Y + 19.68504F
        e.Graphics.DrawLine(寸法線Pen, p, p1)
        p.X = p.X + 壁.底幅 * スケール
        p1.X = p.X
        e.Graphics.DrawLine(寸法線Pen, p, p1)

        '   底幅寸法矢印
        p.X = e.PageSettings.Margins.Left + 78.74016F
        ' p1.X is still the right tick from the previous step, so the arrowed line spans exactly
        ' the base width at the bottom of the ticks. The label "ｄ" is centred and, with
        ' LineAlignment Far, sits on top of the line.
        p.Y = p1.Y
        寸法線Pen.CustomStartCap = New AdjustableArrowCap(5, 5, False)
        寸法線Pen.CustomEndCap = New AdjustableArrowCap(5, 5, False)
        e.Graphics.DrawLine(寸法線Pen, p, p1)
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far
        p2.X = (p.X + p1.X) / 2
        p2.Y = p.Y
        e.Graphics.DrawString("ｄ", f1, Brushes.Black, p2, sf)

        ' The vertical reference line rises 78.74 from the front bottom corner, and β is measured
        ' from it. Setting StartCap and EndCap to NoAnchor replaces the custom arrow caps, so this
        ' line is drawn without arrowheads.
        p.X = e.PageSettings.Margins.Left + 78.74016F
        p.Y = e.MarginBounds.Height - 551.1811F
        p1.X = p.X
        p1.Y = p.Y - 78.74016F

        寸法線Pen.StartCap = Drawing2D.LineCap.NoAnchor
        寸法線Pen.EndCap = Drawing2D.LineCap.NoAnchor
        e.Graphics.DrawLine(寸法線Pen, p, p1)

        'β円弧矢印
        oRect.Width = 78.74016 * 2
        oRect.Height = 78.74016 * 2
        oRect.X = p.X - oRect.Width / 2
        oRect.Y = p.Y - oRect.Height / 2
        寸法線Pen.CustomStartCap = New AdjustableArrowCap(5, 5, False)
        寸法線Pen.CustomEndCap = New AdjustableArrowCap(5, 5, False)
        ' DrawArc angles run clockwise from +x in degrees, and 270 points straight up. With β ≈
        ' 73.3° the sweep is 16.7°, which ends on the front face because that face leans atan(0.3)
        ' ≈ 16.7° from vertical.
        e.Graphics.DrawArc(寸法線Pen, oRect, 270, 90 - ベータ * (180 / pi))

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far
        ' The β label sits one font size right of the top of the reference line.
        p2.X = p1.X + f1.Size
        p2.Y = p1.Y
        e.Graphics.DrawString("β", f1, Brushes.Black, p2, sf)

        ' This is the same reference line at the back bottom corner. p1.Y is still the top of the
        ' first reference line.
        p.X = p.X + 壁.底幅 * スケール
        p1.X = p.X
        寸法線Pen.StartCap = Drawing2D.LineCap.NoAnchor
        寸法線Pen.EndCap = Drawing2D.LineCap.NoAnchor
        e.Graphics.DrawLine(寸法線Pen, p, p1)

        'γ円弧矢印
        oRect.Width = 78.74016 * 2
        oRect.Height = 78.74016 * 2
        oRect.X = p.X - oRect.Width / 2
        oRect.Y = p.Y - oRect.Height / 2
        寸法線Pen.CustomStartCap = New AdjustableArrowCap(5, 5, False)
        寸法線Pen.CustomEndCap = New AdjustableArrowCap(5, 5, False)
        ' The arc starts at 180+γ ≈ 253.3° and sweeps about 16.7°, ending at 270°. It therefore
        ' runs from the back face, which leans up and to the left, to the vertical.
        e.Graphics.DrawArc(寸法線Pen, oRect, 180 + (ガンマ) * (180 / pi), 90 - ガンマ * (180 / pi))
        寸法線Pen.StartCap = Drawing2D.LineCap.NoAnchor
        寸法線Pen.EndCap = Drawing2D.LineCap.NoAnchor
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far
        p2.X = p1.X - f1.Size
        p2.Y = p1.Y
        e.Graphics.DrawString("γ", f1, Brushes.Black, p2, sf)

        '   作用せん断力位置
        str = "せん断照査位置"
        ' The section line runs right from the back bottom corner for 7 characters × 11 × 2 = 154
        ' units. Its filled start arrow points at the corner.
        p1.X = p.X + str.Length * f1.Size * 2
        p1.Y = p.Y
        寸法線Pen.DashStyle = Drawing2D.DashStyle.DashDot
        寸法線Pen.CustomStartCap = New AdjustableArrowCap(7, 7, True)
        e.Graphics.DrawLine(寸法線Pen, p, p1)
        寸法線Pen.DashStyle = Drawing2D.DashStyle.Solid
        寸法線Pen.StartCap = Drawing2D.LineCap.NoAnchor
        p2.X = p1.X
        p2.Y = p.Y
        ' The text is right-aligned at the line's end and drawn above it.
        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Far
        e.Graphics.DrawString(str, f1, Brushes.Black, p2, sf)

        ' Disposes the pens, fonts and StringFormat created at the top of this routine.
        Black_2.Dispose()
        寸法線Pen.Dispose()
        f.Dispose()
        f1.Dispose()
        sf.Dispose()

    End Sub
    ''' <summary>
    ''' Prints the symbolic formulas, their definitions, the substituted numbers and the verdict. S,
    ''' M, Sh and τm are read from 計算結果 as given, and only τa is computed here.
    ''' </summary>
    Private Sub せん断応力度検討描画(ByRef 計算条件 As 重力式擁壁.Class1.計算条件, ByRef 計算結果 As 重力式擁壁.Class1.計算結果, ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim Black_1 As New Pen(Brushes.Black, 1)
        Dim p As New Point
        Dim p1 As New Point
        Dim p2 As New Point
        Dim sf As New StringFormat
        Dim f1 As New Font("ＭＳ　ゴシック", 11)
        Dim ss As Brush
        Dim str As String
        ' bi is the section width b, printed as 1,000. h is d taken from 底幅*1000 and converted to
        ' Integer with rounding, so 1.8 becomes 1,800.
        Dim bi As Integer = 1000
        Dim h As Integer

        Dim pi As Single = Math.PI
        ' Angles are converted to degrees and rounded to 3 decimals to match the printed form.
        ' With 前Ｎ = 0.3 this gives 73.301.
        Dim ベータ1 As Single = Math.Round(Math.Atan(1 / 計算条件.擁壁形状.前Ｎ) * (180 / pi), 3) 'ベータ　軸方向　端数整理
        Dim ガンマ1 As Single = Math.Round(Math.Atan(1 / 計算条件.擁壁形状.背Ｎ) * (180 / pi), 3)

        h = 計算条件.擁壁形状.底幅 * 1000.0

        ' A result of exactly −90 is flipped to +90, so a vertical face prints as 90° either way.
        If ベータ1 = -90 Then
            ベータ1 = Math.Abs(ベータ1)
        End If
        If ガンマ1 = -90 Then
            ガンマ1 = Math.Abs(ガンマ1)
        End If

        Dim taus As Single

        ' Allowable stress τa = σck/100 + 0.15. VB's / always divides in floating point, so σck =
        ' 24 gives 0.39.
        taus = 計算条件.Con.σck / 100 + 0.15

        '===========================================
        '   τｍ　描画
        '===========================================
        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Center
        p.X = e.PageSettings.Margins.Left + 177.16534F
        p.Y = e.MarginBounds.Height - 452.7559F
        e.Graphics.DrawString("τｍ ＝", f1, Brushes.Black, p, sf)
        str = "ｂ・ｄ"
        p1.X = p.X + f1.Size
        p1.Y = p.Y
        p2.X = p1.X + str.Length * f1.Size
        p2.Y = p1.Y
        e.Graphics.DrawLine(Black_1, p1, p2)

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far
        p.X = p1.X + str.Length * f1.Size / 2
        p.Y = p.Y
        e.Graphics.DrawString("Ｓh", f1, Brushes.Black, p, sf)
        sf.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        p.X = e.PageSettings.Margins.Left + 59.055115F
        p.Y = p.Y + 39.37008F
        e.Graphics.DrawString("ここに、", f1, Brushes.Black, p, sf)

        sf.Alignment = StringAlignment.Far
        ' Labels are right-aligned at Left+177.17 and descriptions left-aligned at Left+196.85, so
        ' the colons line up. Rows step by f1.Size+15 (26 units).
        p.X = e.PageSettings.Margins.Left + 177.16534F
        e.Graphics.DrawString("τｍ：", f1, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 196.85039F
        str = "部材断面に生じるコンクリートの平均せん断応力度　(N/mm2)"
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)

        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 177.16534F
        p.Y = p.Y + f1.Size + 15
        e.Graphics.DrawString("Ｓh：", f1, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 196.85039F
        str = "部材の有効高の変化の影響を考慮したせん断力　(N)"
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)

        '　矢印
        str = "Ｓh ＝ Ｓ －"
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        ' p.X is still the description column, so the Sh formula starts there, 39.37 below the
        ' previous row.
        p.Y = p.Y + 39.37008F
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)
        p1.X = p.X + str.Length * f1.Size
        p1.Y = p.Y
        p2.X = p1.X + f1.Size * 2
        p2.Y = p1.Y
        e.Graphics.DrawLine(Black_1, p1, p2)

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far
        ' M over d is centred one font size into the two-character fraction line.
        p.X = p1.X + f1.Size
        p.Y = p.Y
        e.Graphics.DrawString("Ｍ", f1, Brushes.Black, p, sf)
        sf.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString("ｄ", f1, Brushes.Black, p, sf)
        str = "(tanβ+tanγ)"

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        p.X = p2.X + f1.Size
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)

        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 177.16534F
        p.Y = p.Y + f1.Size + 25
        e.Graphics.DrawString("Ｓ：", f1, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 196.85039F
        str = "部材断面に作用するせん断力　(N)"
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)

        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 177.16534F
        p.Y = p.Y + f1.Size + 15
        e.Graphics.DrawString("Ｍ：", f1, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 196.85039F
        str = "部材断面に作用する曲げモーメント　(N・mm)"
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)

        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 177.16534F
        p.Y = p.Y + f1.Size + 15
        e.Graphics.DrawString("ｂ：", f1, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 196.85039F
        str = "部材断面幅　(mm)"
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)

        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 177.16534F
        p.Y = p.Y + f1.Size + 15
        e.Graphics.DrawString("ｄ：", f1, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 196.85039F
        str = "部材断の有効高　(mm)"
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)

        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 177.16534F
        p.Y = p.Y + f1.Size + 15
        e.Graphics.DrawString("β：", f1, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 196.85039F
        str = "部材圧縮縁が部材軸方向となす角度　(°)"
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)

        sf.Alignment = StringAlignment.Far
        p.X = e.PageSettings.Margins.Left + 177.16534F
        p.Y = p.Y + f1.Size + 15
        e.Graphics.DrawString("γ：", f1, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Near
        p.X = e.PageSettings.Margins.Left + 196.85039F
        str = "部材引張縁が部材軸方向となす角度　(°)"
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)

        '===========================================
        ' 数　描画
        '===========================================
        str = "Ｓh ＝"
        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Center
        p.X = e.PageSettings.Margins.Left + 177.16534F
        p.Y = p.Y + 39.37008F
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)

        ' The S value plus "－" sets where the M/d fraction starts. The fraction line is then as
        ' long as the formatted M.
        str = Format(計算結果.壁応力度.S, "#,##0") & "－"
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        p.X = p.X + f1.Size
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)
        p1.X = p.X + str.Length * f1.Size
        p1.Y = p.Y
        str = Format(計算結果.壁応力度.M, "#,##0")
        p2.X = p1.X + str.Length * f1.Size
        p2.Y = p1.Y
        e.Graphics.DrawLine(Black_1, p1, p2)

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far
        p.X = (p1.X + p2.X) / 2
        p.Y = p1.Y
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)
        ' h is printed under M as the numeric d.
        str = Format(h, "#,##0")
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)
        ' The angles are printed in degrees to 3 decimals, not as tangent values.
        str = "(tan" & Format(ベータ1, "#0.000") & "°" & "+tan" & Format(ガンマ1, "#0.000") & "°)"
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        p.X = p2.X + f1.Size
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)

        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Center
        p.X = e.PageSettings.Margins.Left + 177.16534F
        p.Y = p.Y + 39.37008F
        e.Graphics.DrawString("＝", f1, Brushes.Black, p, sf)

        ' Sh is shown as given by 計算結果 and is not recomputed from the numbers printed above.
        str = Format(計算結果.壁応力度.Sh, "#,##0") & "N"
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        p.X = p.X + f1.Size
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)

        '   τｍ ＝　に戻り
        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Center
        p.X = e.PageSettings.Margins.Left + 177.16534F
        p.Y = p.Y + 39.37008F
        e.Graphics.DrawString("τｍ ＝", f1, Brushes.Black, p, sf)
        ' The denominator is b×d, for example "1,000×1,800". That is 11 characters, so the line is
        ' 121 units long.
        str = Format(bi, "#,##0") & "×" & Format(h, "#,##0")
        p1.X = p.X + f1.Size
        p1.Y = p.Y
        p2.X = p1.X + str.Length * f1.Size
        p2.Y = p1.Y
        e.Graphics.DrawLine(Black_1, p1, p2)

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Near
        p.X = (p1.X + p2.X) / 2
        p.Y = p1.Y
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)
        str = Format(計算結果.壁応力度.Sh, "#,##0")
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)

        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Center
        p.X = e.PageSettings.Margins.Left + 177.16534F
        p.Y = p.Y + 39.37008F
        e.Graphics.DrawString("＝", f1, Brushes.Black, p, sf)
        ' τm prints with 3 decimals.
        str = Format(計算結果.壁応力度.τm, "#,##0.000") & "N/mm2"
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        p.X = p.X + f1.Size
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)

        str = "許容せん断応力度：τa ＝"
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        p.X = e.PageSettings.Margins.Left + 59.055115F
        ' The allowable-stress row sits 59.06 below the previous row. Its fraction line starts at
        ' the fixed X Left+248.03, after the label.
        p.Y = p.Y + 59.055115F
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)
        p1.X = e.PageSettings.Margins.Left + 248.0315F
        p1.Y = p.Y
        str = "σck"
        p2.X = p1.X + str.Length * f1.Size
        p2.Y = p1.Y
        e.Graphics.DrawLine(Black_1, p1, p2)

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far
        p.X = p1.X + str.Length * f1.Size / 2
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString("100", f1, Brushes.Black, p, sf)
        str = "+0.15"
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        p.X = p2.X + f1.Size
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        p.X = p.X + str.Length * f1.Size
        e.Graphics.DrawString("＝", f1, Brushes.Black, p, sf)

        ' σck is printed with "#,##0", which rounds any fraction in the display. taus still uses
        ' the full value.
        str = Format(計算条件.Con.σck, "#,##0")
        p1.X = p.X + f1.Size * 3
        p1.Y = p.Y
        ' The line is one character longer than the formatted σck, so a 2-digit value gets a
        ' 33-unit line.
        p2.X = p1.X + (str.Length + 1) * f1.Size
        p2.Y = p1.Y
        e.Graphics.DrawLine(Black_1, p1, p2)

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far
        p.X = (p1.X + p2.X) / 2
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Near
        p.X = (p1.X + p2.X) / 2
        e.Graphics.DrawString("100", f1, Brushes.Black, p, sf)

        str = "+0.15"
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        p.X = p2.X + f1.Size
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)

        p.X = p.X + str.Length * f1.Size
        e.Graphics.DrawString("＝", f1, Brushes.Black, p, sf)

        str = Format(taus, "#,##0.000") & "N/mm2"
        p.X = p.X + f1.Size * 2
        e.Graphics.DrawString(str, f1, Brushes.Black, p, sf)

        ' The comparison is inclusive, so τm equal to τa counts as OK. It compares stored values,
        ' not the 3-decimal strings, so two values that print the same can still land on NG.
        If 計算結果.壁応力度.τm <= taus Then

            str = "τm = " & Format(計算結果.壁応力度.τm, "#,##0.000") & " N/mm2"
            str = str & "　≦ τa = " & Format(taus, "#,##0.000") & " N/mm2"
            str = str & "・・・・ＯＫ"

            ' ss refers to a shared Brushes member and is not among the objects disposed at the
            ' end.
            ss = Brushes.Blue
        Else

            str = "τm = " & Format(計算結果.壁応力度.τm, "#,##0.000") & " N/mm2"
            str = str & "　＞ τa = " & Format(taus, "#,##0.000") & " N/mm2"
            str = str & "・・・・ＮＧ"

            ss = Brushes.Red
        End If
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        p.X = e.PageSettings.Margins.Left + 59.055115F
        ' The verdict line is drawn 59.06 below the τa row, in blue for OK and red for NG.
        p.Y = p.Y + 59.055115F
        e.Graphics.DrawString(str, f1, ss, p, sf)

        ' Only the objects created in this routine are disposed here.
        Black_1.Dispose()
        f1.Dispose()
        sf.Dispose()

    End Sub

End Module
