' Draws the printed figure for the bearing-capacity stability check: a title, then two
' side-by-side sections of the same wall. Each section shows the resultant R meeting the base at
' B/3 and the base pressure beneath it. The left figure shows a trapezoidal pressure block
' captioned e ≦ B/6. The right figure shows a triangular one captioned e > B/6, with an extra 5B/6
' dimension. Positions are measured from the page margins: millimetre offsets are divided by 0.254
' to give hundredths of an inch, and wall metres are multiplied by MapScale. The pens and the
' shared StringFormat change caps and alignment as drawing goes on, so each draw relies on the
' settings left by the steps before it.
Imports System.Math
Partial Module Module4
    ''' <summary>
    ''' Everything is drawn straight onto e.Graphics. The left figure is anchored 15 mm (59.055115)
    ''' right of the left margin and the right figure at the middle of MarginBounds, and both are
    ''' built from the same formulas, so a change to one figure normally has to be repeated in the
    ''' other.
    ''' </summary>
    Private Sub 支持力図面描画(ByRef 計算条件 As Class1.計算条件, ByRef 計算結果 As Class1.計算結果, ByRef e As Printing.PrintPageEventArgs)
        ' GrayPen is reused for the centre line, the R arrow, the pressure arrows and the pressure
        ' outlines, with its dash style and caps switched between those uses; it draws black at
        ' width 1.
        Dim GrayPen As New Pen(Brushes.Black, 1)
        Dim BlackPen As New Pen(Brushes.Black, 2)
        Dim BlackThinPen As New Pen(Brushes.Black, 1)
        Dim Sp1 As New Point
        Dim Sp2 As New Point
        Dim Ep1 As New Point
        Dim TitleFont As New Font("ＭＳ　ゴシック", 14)
        Dim MemoFont As New Font("ＭＳ　ゴシック", 10)
        Dim sf As New StringFormat
        ' TextRise and TextTateIchi are millimetre amounts taken off the 145 mm reference to place
        ' the dimension rows: 145 − 3 = 142 mm for the tick tops, 145 − 5 = 140 mm for the d/e/B/2
        ' row and 145 − 10 = 135 mm for the B row.
        Dim TextRise As Single = 10
        Dim TextTateIchi As Single = 3
        Dim Memo1 As String
        Dim ｋ As Class1.形状
        Dim pi As Single
        Dim Mz As Single
        ' Converts wall metres to page units: 1 m becomes 80 hundredths of an inch, so the 1.8 m
        ' base is 144 units wide.
        Dim MapScale As Single = 80
        Dim Ｂ As Single
        ' Number of equal gaps between pressure arrows; the left loop draws 分割 + 1 = 6 arrows, and
        ' the spacing Ｂ is derived from it.
        Dim 分割 As Short = 5
        Dim i As Short
        ｋ.天幅 = 0.3
        ｋ.壁高 = 2.5
        ｋ.底幅 = 1.8
        ｋ.前Ｎ = 0.3
        ｋ.背Ｎ = 0.3
        ｋ.盛高 = 0
        ｋ.盛Ｎ = 0
        pi = Math.PI
        'タイトル
        sf.Alignment = StringAlignment.Near
        Sp1.X = e.PageSettings.Margins.Left + 39.37008F '必要な分（確認済み）
        Sp1.Y = e.PageSettings.Margins.Top
        e.Graphics.DrawString("４）支持力に対する安定性の照査", TitleFont, Brushes.Black, Sp1, sf)
        '側面図
        Sp1.X = e.PageSettings.Margins.Left + 59.055115F
        ' The base line sits 150 mm (150 ÷ 0.254 = 590.55115) above MarginBounds.Height. Y grows
        ' downward, so subtracting 壁高 × MapScale moves up to the crown. Point holds integers, so
        ' each Single coordinate is rounded when assigned.
        Sp1.Y = e.MarginBounds.Height - 590.55115F
        ' Toe to top of front face: x moves right by 壁高 × 前Ｎ = 2.5 × 0.3 = 0.75 m = 60 units while
        ' y rises 2.5 m = 200 units.
        Ep1.X = Sp1.X + ｋ.壁高 * ｋ.前Ｎ * MapScale
        Ep1.Y = Sp1.Y - ｋ.壁高 * MapScale
        e.Graphics.DrawLine(BlackPen, Sp1, Ep1)
        ' Each face starts where the previous one ended by copying Ep1 into Sp1; Ep1.Y is left as
        ' it is for the crown, so the top stays horizontal.
        Sp1 = Ep1
        Ep1.X = Sp1.X + ｋ.天幅 * MapScale
        e.Graphics.DrawLine(BlackPen, Sp1, Ep1)
        Sp1 = Ep1
        Ep1.X = Sp1.X + ｋ.壁高 * ｋ.背Ｎ * MapScale
        Ep1.Y = e.MarginBounds.Height - 590.55115F
        e.Graphics.DrawLine(BlackPen, Sp1, Ep1)

        ' Ep1 still holds the heel from the back face, so this base line is only right if it
        ' follows that step. The heel lands at 壁高 × (前Ｎ + 背Ｎ) + 天幅 = 2.5 × 0.6 + 0.3 = 1.8, which
        ' must equal 底幅 or the B/3, B/2 and B marks will miss the drawn heel.
        Sp1.X = e.PageSettings.Margins.Left + 59.055115F
        Sp1.Y = e.MarginBounds.Height - 590.55115F
        e.Graphics.DrawLine(BlackPen, Sp1, Ep1)

        ' The same outline is repeated for the right figure, anchored at Margins.Left +
        ' MarginBounds.Width / 2 instead of the 15 mm offset.
        Sp1.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2
        Sp1.Y = e.MarginBounds.Height - 590.55115F
        Ep1.X = Sp1.X + ｋ.壁高 * ｋ.前Ｎ * MapScale
        Ep1.Y = Sp1.Y - ｋ.壁高 * MapScale
        e.Graphics.DrawLine(BlackPen, Sp1, Ep1)
        Sp1 = Ep1
        Ep1.X = Sp1.X + ｋ.天幅 * MapScale
        e.Graphics.DrawLine(BlackPen, Sp1, Ep1)
        Sp1 = Ep1
        Ep1.X = Sp1.X + ｋ.壁高 * ｋ.背Ｎ * MapScale
        Ep1.Y = e.MarginBounds.Height - 590.55115F
        e.Graphics.DrawLine(BlackPen, Sp1, Ep1)
        Sp1.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2
        Sp1.Y = e.MarginBounds.Height - 590.55115F
        e.Graphics.DrawLine(BlackPen, Sp1, Ep1)

        ' A 1 m (80 unit) horizontal line leaves the top of the back face, which is 壁高 × 前Ｎ + 天幅 =
        ' 1.05 m (84 units) from the toe, at crown height.
        Sp1.X = e.PageSettings.Margins.Left + 59.055115F + (ｋ.壁高 * ｋ.前Ｎ + ｋ.天幅) * MapScale
        Sp1.Y = e.MarginBounds.Height - 590.55115F - ｋ.壁高 * MapScale
        Ep1.X = Sp1.X + 1 * MapScale
        Ep1.Y = Sp1.Y
        e.Graphics.DrawLine(BlackPen, Sp1, Ep1)
        Sp1.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2 + (ｋ.壁高 * ｋ.前Ｎ + ｋ.天幅) * MapScale
        Sp1.Y = e.MarginBounds.Height - 590.55115F - ｋ.壁高 * MapScale
        Ep1.X = Sp1.X + 1 * MapScale
        Ep1.Y = Sp1.Y
        e.Graphics.DrawLine(BlackPen, Sp1, Ep1)

        ' Dash-dot centre line at B/2 (0.9 m → 72 units), running from 160 mm down to 140 mm so it
        ' extends 10 mm on each side of the base.
        Sp1.X = e.PageSettings.Margins.Left + 59.055115F + ｋ.底幅 / 2 * MapScale
        Sp1.Y = e.MarginBounds.Height - 629.92126F
        Ep1.X = Sp1.X
        Ep1.Y = e.MarginBounds.Height - 551.1811F
        GrayPen.DashStyle = Drawing2D.DashStyle.DashDot
        e.Graphics.DrawLine(GrayPen, Sp1, Ep1)

        Sp1.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2 + ｋ.底幅 / 2 * MapScale
        Sp1.Y = e.MarginBounds.Height - 629.92126F
        Ep1.X = Sp1.X
        Ep1.Y = e.MarginBounds.Height - 551.1811F
        GrayPen.DashStyle = Drawing2D.DashStyle.DashDot
        e.Graphics.DrawLine(GrayPen, Sp1, Ep1)

        ' pi is π, so this is 60° in radians.
        Mz = 60 * pi / 180
        ' R arrow: the tail is 10 mm above the base and 10 / tan 60° ≈ 5.77 mm (≈ 22.7 units)
        ' right of B/3, and the head lands on the base at B/3 (0.6 m → 48 units), so the line
        ' meets the base at 60°.
        Sp1.X = e.PageSettings.Margins.Left + 59.055115F + ｋ.底幅 / 3 * MapScale + 10 / Tan(Mz) / 0.254F
        Sp1.Y = e.MarginBounds.Height - 629.92126F
        Ep1.X = e.PageSettings.Margins.Left + 59.055115F + ｋ.底幅 / 3 * MapScale
        Ep1.Y = e.MarginBounds.Height - 590.55115F
        GrayPen.DashStyle = Drawing2D.DashStyle.Solid
        ' The arrowhead goes on the end point, which is the base at B/3.
        GrayPen.CustomEndCap = New Drawing2D.AdjustableArrowCap(7, 7, False)
        e.Graphics.DrawLine(GrayPen, Sp1, Ep1)

        Mz = 60 * pi / 180
        Sp1.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2 + ｋ.底幅 / 3 * MapScale + 10 / Tan(Mz) / 0.254F
        Sp1.Y = e.MarginBounds.Height - 629.92126F
        Ep1.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2 + ｋ.底幅 / 3 * MapScale
        Ep1.Y = e.MarginBounds.Height - 590.55115F
        GrayPen.DashStyle = Drawing2D.DashStyle.Solid
        GrayPen.CustomEndCap = New Drawing2D.AdjustableArrowCap(7, 7, False)
        e.Graphics.DrawLine(GrayPen, Sp1, Ep1)

        Ｂ = ｋ.底幅 * MapScale / 分割
        ' For the pressure arrows the head sits at the start point on the base, and EndCap is
        ' reset so the R arrowhead set earlier does not also appear at the tails.
        GrayPen.CustomStartCap = New Drawing2D.AdjustableArrowCap(7, 7, True)
        GrayPen.EndCap = Drawing2D.LineCap.NoAnchor
        For i = 0 To 分割
            Sp1.X = e.PageSettings.Margins.Left + 59.055115F + Ｂ * i
            Sp1.Y = e.MarginBounds.Height - 590.55115F
            Ep1.X = Sp1.X
            ' Arrow lengths fall linearly from 5 mm at the toe to 3 mm at the heel, giving a
            ' trapezoid: for i = 2, 5 − 2/5 × 2 = 4.2 mm ≈ 16.5 units below the base.
            Ep1.Y = Sp1.Y + (5 - 2 / 分割 * i) / 0.254F
            e.Graphics.DrawLine(GrayPen, Sp1, Ep1)
        Next i
        GrayPen.StartCap = Drawing2D.LineCap.NoAnchor
        GrayPen.EndCap = Drawing2D.LineCap.NoAnchor
        ' The outline runs from 5 mm below the toe (145 ÷ 0.254 = 570.86615) to Ep1, which the
        ' loop left at the heel arrow's tail 3 mm below the base, so this step must follow the
        ' loop.
        Sp1.X = e.PageSettings.Margins.Left + 59.055115F
        Sp1.Y = e.MarginBounds.Height - 570.86615F
        e.Graphics.DrawLine(GrayPen, Sp1, Ep1)

        GrayPen.CustomStartCap = New Drawing2D.AdjustableArrowCap(7, 7, True)
        GrayPen.EndCap = Drawing2D.LineCap.NoAnchor
        ' The right figure has arrows only for i = 0 to 3, out to 3/5 of the base, with lengths 5,
        ' 4, 3 and 2 mm.
        For i = 0 To 分割 - 2
            Sp1.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2 + Ｂ * i
            Sp1.Y = e.MarginBounds.Height - 590.55115F
            Ep1.X = Sp1.X
            Ep1.Y = Sp1.Y + (5 - 5 / 分割 * i) / 0.254F
            e.Graphics.DrawLine(GrayPen, Sp1, Ep1)
        Next i
        GrayPen.StartCap = Drawing2D.LineCap.NoAnchor
        GrayPen.EndCap = Drawing2D.LineCap.NoAnchor
        Sp1.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2
        Sp1.Y = e.MarginBounds.Height - 570.86615F
        ' The outline rises from 5 mm below the toe to the base at 5B/6 = 1.5 m (120 units), so
        ' the block reaches zero before the heel and is triangular.
        Ep1.X = Sp1.X + ｋ.底幅 * 5 / 6 * MapScale
        Ep1.Y = e.MarginBounds.Height - 590.55115F
        e.Graphics.DrawLine(GrayPen, Sp1, Ep1)

        'Xq1,q2
        Sp1.X = e.PageSettings.Margins.Left + 59.055115F
        ' Dimension block under the left figure. The ticks at the toe and the heel run 7 mm down,
        ' from 142 mm to 135 mm, so they reach both dimension rows.
        Sp1.Y = e.MarginBounds.Height - (145 - TextTateIchi) / 0.254F
        Ep1.X = Sp1.X
        Ep1.Y = Sp1.Y + (10 - TextTateIchi) / 0.254F
        e.Graphics.DrawLine(BlackThinPen, Sp1, Ep1)

        ' The ticks at B/3 and B/2 stop at 140 mm, the d/e row. Sp1.Y from the toe tick is reused
        ' here, and the B/2 tick reuses this Ep1.Y.
        Sp1.X = e.PageSettings.Margins.Left + 59.055115F + ｋ.底幅 / 3 * MapScale
        Ep1.X = Sp1.X
        Ep1.Y = e.MarginBounds.Height - (145 - TextRise / 2) / 0.254F
        e.Graphics.DrawLine(BlackThinPen, Sp1, Ep1)

        Sp1.X = e.PageSettings.Margins.Left + 59.055115F + ｋ.底幅 / 2 * MapScale
        Ep1.X = Sp1.X
        e.Graphics.DrawLine(BlackThinPen, Sp1, Ep1)

        Sp1.X = e.PageSettings.Margins.Left + 59.055115F + ｋ.底幅 * MapScale
        Ep1.X = Sp1.X
        ' Ep1.Y is reset to 7 mm below Sp1.Y because the B/2 tick left it at 140 mm.
        Ep1.Y = Sp1.Y + (10 - TextTateIchi) / 0.254F
        e.Graphics.DrawLine(BlackThinPen, Sp1, Ep1)
        ' Arrow caps on both ends are switched on only after the plain ticks are drawn, and they
        ' stay on the pen for every dimension line that follows.
        BlackThinPen.CustomStartCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        BlackThinPen.CustomEndCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        'Xd
        Sp1.X = e.PageSettings.Margins.Left + 59.055115F
        ' d row: three segments 0→B/3, B/3→B/2 and B/2→B, each starting where the previous one
        ' ends, 48, 24 and 72 units long.
        Sp1.Y = e.MarginBounds.Height - (145 - TextRise / 2) / 0.254F
        Ep1.X = Sp1.X + ｋ.底幅 / 3 * MapScale
        Ep1.Y = Sp1.Y
        e.Graphics.DrawLine(BlackThinPen, Sp1, Ep1)
        Sp1.X = Ep1.X
        Ep1.X = e.PageSettings.Margins.Left + 59.055115F + ｋ.底幅 / 2 * MapScale
        e.Graphics.DrawLine(BlackThinPen, Sp1, Ep1)
        Sp1.X = Ep1.X
        Ep1.X = e.PageSettings.Margins.Left + 59.055115F + ｋ.底幅 * MapScale
        e.Graphics.DrawLine(BlackThinPen, Sp1, Ep1)
        'Ｂ
        Sp1.X = e.PageSettings.Margins.Left + 59.055115F
        ' The B row spans the whole base, 5 mm lower at 135 mm.
        Sp1.Y = e.MarginBounds.Height - (145 - TextRise) / 0.254F
        Ep1.X = e.PageSettings.Margins.Left + 59.055115F + ｋ.底幅 * MapScale
        Ep1.Y = Sp1.Y
        e.Graphics.DrawLine(BlackThinPen, Sp1, Ep1)
        sf.Alignment = StringAlignment.Center
        ' Center/Far centres each label horizontally and puts its bottom on the given point, so
        ' the labels sit just above their dimension lines.
        sf.LineAlignment = StringAlignment.Far
        'Xd
        Sp2.X = e.PageSettings.Margins.Left + 59.055115F + ｋ.底幅 / 3 / 2 * MapScale
        Sp2.Y = e.MarginBounds.Height - (145 - TextRise / 2) / 0.254F
        e.Graphics.DrawString("ｄ", MemoFont, Brushes.Black, Sp2, sf)
        Sp2.X = e.PageSettings.Margins.Left + 59.055115F + (ｋ.底幅 / 3 + (ｋ.底幅 / 2 - ｋ.底幅 / 3) / 2) * MapScale
        e.Graphics.DrawString("ｅ", MemoFont, Brushes.Black, Sp2, sf)
        Sp2.X = e.PageSettings.Margins.Left + 59.055115F + (ｋ.底幅 / 2 + (ｋ.底幅 - ｋ.底幅 / 2) / 2) * MapScale
        e.Graphics.DrawString("Ｂ／２", MemoFont, Brushes.Black, Sp2, sf)
        Sp2.X = e.PageSettings.Margins.Left + 59.055115F + ｋ.底幅 / 2 * MapScale
        Sp2.Y = e.MarginBounds.Height - (145 - TextRise) / 0.254F
        e.Graphics.DrawString("Ｂ", MemoFont, Brushes.Black, Sp2, sf)
        'Ｒ
        Sp2.X = e.PageSettings.Margins.Left + 59.055115F + ｋ.底幅 / 2 * MapScale
        ' The R label's bottom is at 160 mm, the top of the centre line.
        Sp2.Y = e.MarginBounds.Height - 629.92126F
        e.Graphics.DrawString("Ｒ", MemoFont, Brushes.Black, Sp2, sf)
        ' Far/Far right-aligns q1 so it ends at the toe tick; switching to Near then makes q2
        ' start at the heel tick.
        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Far
        '反力
        Sp2.X = e.PageSettings.Margins.Left + 59.055115F
        Sp2.Y = e.MarginBounds.Height - (145 - TextTateIchi) / 0.254F
        e.Graphics.DrawString("ｑ１", MemoFont, Brushes.Black, Sp2, sf)
        sf.Alignment = StringAlignment.Near
        Sp2.X = e.PageSettings.Margins.Left + 59.055115F + ｋ.底幅 * MapScale
        Sp2.Y = e.MarginBounds.Height - (145 - TextTateIchi) / 0.254F
        e.Graphics.DrawString("ｑ２", MemoFont, Brushes.Black, Sp2, sf)

        'e≦Ｂ／６の時
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Near
        Sp2.X = e.PageSettings.Margins.Left + 59.055115F
        Sp2.Y = e.MarginBounds.Height - 511.811F
        Memo1 = "ｅ≦Ｂ／６の時"
        e.Graphics.DrawString(Memo1, MemoFont, Brushes.Black, Sp2, sf)


        '法肩からＢ／２の位置
        BlackThinPen.StartCap = Drawing2D.LineCap.NoAnchor
        BlackThinPen.EndCap = Drawing2D.LineCap.NoAnchor
        Sp1.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2
        Sp1.Y = e.MarginBounds.Height - (145 - TextTateIchi) / 0.254F
        Ep1.X = Sp1.X
        Ep1.Y = Sp1.Y + (10 - TextTateIchi) / 0.254F
        e.Graphics.DrawLine(BlackThinPen, Sp1, Ep1)

        Sp1.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2 + ｋ.底幅 / 3 * MapScale
        Ep1.X = Sp1.X
        Ep1.Y = e.MarginBounds.Height - (145 - TextRise / 2) / 0.254F
        e.Graphics.DrawLine(BlackThinPen, Sp1, Ep1)

        Sp1.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2 + ｋ.底幅 / 2 * MapScale
        Ep1.X = Sp1.X
        e.Graphics.DrawLine(BlackThinPen, Sp1, Ep1)

        Sp1.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2 + ｋ.底幅 * MapScale
        Ep1.X = Sp1.X
        Ep1.Y = Sp1.Y + (10 - TextTateIchi) / 0.254F
        e.Graphics.DrawLine(BlackThinPen, Sp1, Ep1)
        ' Arrow caps are switched back on for the right figure's d and B rows.
        BlackThinPen.CustomStartCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        BlackThinPen.CustomEndCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        'Xd
        Sp1.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2
        Sp1.Y = e.MarginBounds.Height - (145 - TextRise / 2) / 0.254F
        Ep1.X = Sp1.X + ｋ.底幅 / 3 * MapScale
        Ep1.Y = Sp1.Y
        e.Graphics.DrawLine(BlackThinPen, Sp1, Ep1)
        Sp1.X = Ep1.X
        Ep1.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2 + ｋ.底幅 / 2 * MapScale
        e.Graphics.DrawLine(BlackThinPen, Sp1, Ep1)
        Sp1.X = Ep1.X
        Ep1.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2 + ｋ.底幅 * MapScale
        e.Graphics.DrawLine(BlackThinPen, Sp1, Ep1)
        'Ｂ
        Sp1.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2
        Sp1.Y = e.MarginBounds.Height - (145 - TextRise) / 0.254F
        Ep1.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2 + ｋ.底幅 * MapScale
        Ep1.Y = Sp1.Y
        e.Graphics.DrawLine(BlackThinPen, Sp1, Ep1)
        ' Caps are cleared again for the two 5B/6 ticks.
        BlackThinPen.StartCap = Drawing2D.LineCap.NoAnchor
        BlackThinPen.EndCap = Drawing2D.LineCap.NoAnchor
        '法肩から５Ｂ／６の位置
        Sp1.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2
        ' Extra row at 145 − 20 + 5 = 130 mm: ticks at the toe and at 5B/6 (120 units further
        ' right) run 7 mm down to 123 mm.
        Sp1.Y = e.MarginBounds.Height - (145 - TextRise * 2 + 5) / 0.254F
        Ep1.X = Sp1.X
        Ep1.Y = Sp1.Y + (10 - TextTateIchi) / 0.254F
        e.Graphics.DrawLine(BlackThinPen, Sp1, Ep1)
        Sp1.X = Sp1.X + ｋ.底幅 * 5 / 6 * MapScale
        Ep1.X = Sp1.X
        e.Graphics.DrawLine(BlackThinPen, Sp1, Ep1)
        BlackThinPen.CustomStartCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        BlackThinPen.CustomEndCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        ' Sp1.Y takes Ep1.Y so the arrowed line runs along the tick bottoms at 123 mm, from the
        ' toe to 5B/6.
        Sp1.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2
        Sp1.Y = Ep1.Y
        e.Graphics.DrawLine(BlackThinPen, Sp1, Ep1)
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far
        'Xd
        Sp2.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2 + ｋ.底幅 / 3 / 2 * MapScale
        Sp2.Y = e.MarginBounds.Height - (145 - TextRise / 2) / 0.254F
        e.Graphics.DrawString("ｄ", MemoFont, Brushes.Black, Sp2, sf)
        Sp2.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2 + (ｋ.底幅 / 3 + (ｋ.底幅 / 2 - ｋ.底幅 / 3) / 2) * MapScale
        e.Graphics.DrawString("ｅ", MemoFont, Brushes.Black, Sp2, sf)
        Sp2.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2 + (ｋ.底幅 / 2 + (ｋ.底幅 - ｋ.底幅 / 2) / 2) * MapScale
        e.Graphics.DrawString("Ｂ／２", MemoFont, Brushes.Black, Sp2, sf)
        Sp2.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2 + ｋ.底幅 / 2 * MapScale
        Sp2.Y = e.MarginBounds.Height - (145 - TextRise) / 0.254F
        e.Graphics.DrawString("Ｂ", MemoFont, Brushes.Black, Sp2, sf)
        'Ｒ
        Sp2.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2 + ｋ.底幅 / 2 * MapScale
        Sp2.Y = e.MarginBounds.Height - 629.92126F
        e.Graphics.DrawString("Ｒ", MemoFont, Brushes.Black, Sp2, sf)
        'Ｂ／６
        sf.Alignment = StringAlignment.Center
        ' The "３ｄ" label is centred at 5B/12 (60 units), with its bottom on the 123 mm line.
        Sp2.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2 + ｋ.底幅 * 5 / 6 / 2 * MapScale
        Sp2.Y = e.MarginBounds.Height - (145 - TextRise * 2 + 5) / 0.254F + (10 - TextTateIchi) / 0.254F
        e.Graphics.DrawString("３ｄ", MemoFont, Brushes.Black, Sp2, sf)
        '反力
        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Far
        ' Only q1 is labelled in the right figure, right-aligned to end at the toe tick.
        Sp2.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2
        Sp2.Y = e.MarginBounds.Height - (145 - TextTateIchi) / 0.254F
        e.Graphics.DrawString("ｑ１", MemoFont, Brushes.Black, Sp2, sf)
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Near
        'e>Ｂ／６の時
        Sp2.X = e.PageSettings.Margins.Left + e.MarginBounds.Width / 2
        ' This caption sits at 120 mm, 10 mm lower than the left one, below the 123 mm row that
        ' only the right figure has.
        Sp2.Y = e.MarginBounds.Height - 472.44092F
        Memo1 = "ｅ＞Ｂ／６の時"
        e.Graphics.DrawString(Memo1, MemoFont, Brushes.Black, Sp2, sf)
        ' The pens, fonts and StringFormat were all created in this method and are released only
        ' after the last draw, so any drawing added below this point would use disposed objects.
        GrayPen.Dispose()
        BlackPen.Dispose()
        BlackThinPen.Dispose()
        TitleFont.Dispose()
        MemoFont.Dispose()
        sf.Dispose()
    End Sub
End Module
