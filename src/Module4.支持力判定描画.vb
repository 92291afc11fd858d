' Draws, on a print page, the check of the pressures q1 and q2 against an allowable value qa: a
' formula, the figures put into it, the stored result, and a pass or fail line for each. The
' formula is chosen by comparing the eccentricity e with the base width 底幅. Every value printed is
' read from 計算結果 and 計算条件, and neither is changed here. Layout moves three points down the page in
' steps of three font line heights, and one StringFormat has its alignment switched before each
' piece of text. Both the running pt1.Y and the last alignment left by whichever formula branch
' ran carry into the judgement rows at the end.
Imports System.Drawing.Printing

Partial Module Module4
    ''' <summary>
    ''' 支持力判定描画
    ''' </summary>
    Private Sub 支持力判定描画(ByRef 計算条件 As Class1.計算条件, ByRef 計算結果 As Class1.計算結果, ByRef e As PrintPageEventArgs)
        ' pt1 anchors each piece of text, while pt2 and pt3 are the two ends of each fraction bar.
        ' Point stores whole numbers, so the fractional offsets assigned below are rounded to
        ' integers.
        Dim pt1 As New Point
        Dim pt2 As New Point
        Dim pt3 As New Point
        Dim p As New Pen(Brushes.Black, 1)
        ' This single font is used for every row, and its GetHeight value sets all vertical
        ' spacing, so changing the size moves every row and the gap between each bar and its text.
        Dim f22 = New Font("ＭＳ　ゴシック", 11)
        ' One StringFormat is shared by every DrawString call and its alignment is reassigned as
        ' the drawing goes on. Starting at Near/Near makes pt1 the top-left corner of the first
        ' label.
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Near

        ' Set just before each judgement line: blue when the pressure is within the limit, red
        ' when it exceeds it.
        Dim pb As Brush
        Dim str As String

        ' The branch is chosen on the size of e against the base width B, and the limits are
        ' inclusive. With B = 3.000, the first branch covers |e| up to 0.500, the second up to
        ' 1.000, and e = 1.200 falls to the last branch.
        If Math.Abs(計算結果.安定結果.e) <= (計算条件.擁壁形状.底幅 / 6.0F) Then
            '1-1-1.支圧応力度
            pt1.X = e.PageSettings.Margins.Left + 59.055115F
            ' The first row's y is measured from the height of the margin area rather than from
            ' the top margin, so it sits a fixed distance above the bottom of that area.
            pt1.Y = e.MarginBounds.Height - 413.3858F
            e.Graphics.DrawString("ｑ１ ＝", f22, Brushes.Black, pt1, sf)
            pt2.X = e.PageSettings.Margins.Left + 118.11023F
            ' The label's top is at pt1.Y, so half a line height plus 3 units puts the fraction
            ' bar just below the middle of the label text.
            pt2.Y = pt1.Y + f22.GetHeight / 2.0F + 3.0F
            pt3.X = e.PageSettings.Margins.Left + 157.48032F
            pt3.Y = pt2.Y
            e.Graphics.DrawLine(p, pt2, pt3)
            ' Horizontally centred on the bar with Far line alignment, the numerator's bottom edge
            ' rests on the bar. The switch to Near that follows hangs the denominator from the
            ' same point.
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Far
            pt1.X = pt2.X + (pt3.X - pt2.X) / 2
            pt1.Y = pt2.Y
            e.Graphics.DrawString("ΣＶ", f22, Brushes.Black, pt1, sf)
            sf.LineAlignment = StringAlignment.Near
            e.Graphics.DrawString("Ｂ", f22, Brushes.Black, pt1, sf)
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            ' Text after a bar starts 2 units past its right end and, with Center line alignment,
            ' is centred vertically on the bar.
            pt1.X = pt3.X + 2
            pt1.Y = pt3.Y
            e.Graphics.DrawString("・（１＋", f22, Brushes.Black, pt1, sf)
            ' The second bar starts a fixed distance past the start of the text before it. The
            ' width is not measured, so longer text or a larger font would run into the bar.
            pt2.X = pt1.X + 51.1811F
            pt3.X = pt2.X + 59.055115F
            e.Graphics.DrawLine(p, pt2, pt3)
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Far
            pt1.X = pt2.X + (pt3.X - pt2.X) / 2
            pt1.Y = pt2.Y
            e.Graphics.DrawString("６・ｅ", f22, Brushes.Black, pt1, sf)
            sf.LineAlignment = StringAlignment.Near
            e.Graphics.DrawString("Ｂ", f22, Brushes.Black, pt1, sf)
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            pt1.X = pt3.X + 2
            pt1.Y = pt3.Y
            e.Graphics.DrawString("）", f22, Brushes.Black, pt1, sf)
            ' The substituted-value row sits three line heights below the first bar, with its
            ' equals sign placed left of where the new bar begins.
            pt1.X = e.PageSettings.Margins.Left + 84.64566658993155
            ' This reads pt2.Y before it is moved down by the same amount on the next lines, so
            ' the equals sign and the new bar share one y.
            pt1.Y = pt2.Y + f22.GetHeight * 3
            e.Graphics.DrawString("＝", f22, Brushes.Black, pt1, sf)
            pt2.X = e.PageSettings.Margins.Left + 118.11023F
            pt2.Y = pt2.Y + f22.GetHeight * 3
            pt3.X = pt2.X + 78.74016F
            pt3.Y = pt2.Y
            e.Graphics.DrawLine(p, pt2, pt3)
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Far
            pt1.X = pt2.X + (pt3.X - pt2.X) / 2
            pt1.Y = pt2.Y
            ' Figures are shown with thousands separators and three decimals; for example, 1234.5
            ' prints as "1,234.500".
            e.Graphics.DrawString(Format(計算結果.荷重集計.ΣV, "#,##0.000"), f22, Brushes.Black, pt1, sf)
            sf.LineAlignment = StringAlignment.Near
            e.Graphics.DrawString(Format(計算条件.擁壁形状.底幅, "#,##0.000"), f22, Brushes.Black, pt1, sf)
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            pt1.X = pt3.X + 2
            pt1.Y = pt3.Y
            e.Graphics.DrawString("×（１＋", f22, Brushes.Black, pt1, sf)
            pt2.X = pt1.X + 51.1811F
            pt3.X = pt2.X + 78.74016F
            e.Graphics.DrawLine(p, pt2, pt3)
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Far
            pt1.X = pt2.X + (pt3.X - pt2.X) / 2
            pt1.Y = pt2.Y
            ' e uses "0.000" without a separator and keeps its sign, so for e = -0.123 the
            ' numerator reads "6×-0.123" inside the "（１＋" bracket.
            str = "6×" & Format(計算結果.安定結果.e, "0.000")
            e.Graphics.DrawString(str, f22, Brushes.Black, pt1, sf)
            sf.LineAlignment = StringAlignment.Near
            e.Graphics.DrawString(Format(計算条件.擁壁形状.底幅, "#,##0.000"), f22, Brushes.Black, pt1, sf)
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            pt1.X = pt3.X + 2
            pt1.Y = pt3.Y
            e.Graphics.DrawString("）", f22, Brushes.Black, pt1, sf)
            pt1.X = e.PageSettings.Margins.Left + 84.64566658993155
            pt1.Y = pt2.Y + f22.GetHeight * 3
            e.Graphics.DrawString("＝", f22, Brushes.Black, pt1, sf)
            pt1.X = e.PageSettings.Margins.Left + 118.11023F
            ' The printed result is the stored q1 and is not calculated from the figures drawn
            ' above.
            str = Format(計算結果.安定結果.q1, "#,##0.000") & "kN/m2"
            e.Graphics.DrawString(str, f22, Brushes.Black, pt1, sf)

            ' Alignment goes back to the starting Near/Near so the q2 label is placed the same way
            ' as the q1 label.
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Near
            pt1.X = e.PageSettings.Margins.Left + 59.055115F
            ' pt1.Y still holds the q1 result row, so the q2 block begins three line heights below
            ' it.
            pt1.Y = pt1.Y + f22.GetHeight * 3
            e.Graphics.DrawString("ｑ２ ＝", f22, Brushes.Black, pt1, sf)
            pt2.X = e.PageSettings.Margins.Left + 118.11023F
            pt2.Y = pt1.Y + f22.GetHeight / 2.0F + 3.0F
            pt3.X = e.PageSettings.Margins.Left + 157.48032F
            pt3.Y = pt2.Y
            e.Graphics.DrawLine(p, pt2, pt3)
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Far
            pt1.X = pt2.X + (pt3.X - pt2.X) / 2
            pt1.Y = pt2.Y
            e.Graphics.DrawString("ΣＶ", f22, Brushes.Black, pt1, sf)
            sf.LineAlignment = StringAlignment.Near
            e.Graphics.DrawString("Ｂ", f22, Brushes.Black, pt1, sf)
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            pt1.X = pt3.X + 2
            pt1.Y = pt3.Y
            ' From here the q2 block repeats the q1 layout with the sign inside the bracket
            ' changed to minus.
            e.Graphics.DrawString("・（１－", f22, Brushes.Black, pt1, sf)
            pt2.X = pt1.X + 51.1811F
            pt3.X = pt2.X + 59.055115F
            e.Graphics.DrawLine(p, pt2, pt3)
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Far
            pt1.X = pt2.X + (pt3.X - pt2.X) / 2
            pt1.Y = pt2.Y
            e.Graphics.DrawString("６・ｅ", f22, Brushes.Black, pt1, sf)
            sf.LineAlignment = StringAlignment.Near
            e.Graphics.DrawString("Ｂ", f22, Brushes.Black, pt1, sf)
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            pt1.X = pt3.X + 2
            pt1.Y = pt3.Y
            e.Graphics.DrawString("）", f22, Brushes.Black, pt1, sf)
            pt1.X = e.PageSettings.Margins.Left + 84.64566658993155
            pt1.Y = pt2.Y + f22.GetHeight * 3
            e.Graphics.DrawString("＝", f22, Brushes.Black, pt1, sf)
            pt2.X = e.PageSettings.Margins.Left + 118.11023F
            pt2.Y = pt2.Y + f22.GetHeight * 3
            pt3.X = pt2.X + 78.74016F
            pt3.Y = pt2.Y
            e.Graphics.DrawLine(p, pt2, pt3)
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Far
            pt1.X = pt2.X + (pt3.X - pt2.X) / 2
            pt1.Y = pt2.Y
            e.Graphics.DrawString(Format(計算結果.荷重集計.ΣV, "#,##0.000"), f22, Brushes.Black, pt1, sf)
            sf.LineAlignment = StringAlignment.Near
            e.Graphics.DrawString(Format(計算条件.擁壁形状.底幅, "#,##0.000"), f22, Brushes.Black, pt1, sf)
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            pt1.X = pt3.X + 2
            pt1.Y = pt3.Y
            e.Graphics.DrawString("×（１－", f22, Brushes.Black, pt1, sf)
            pt2.X = pt1.X + 51.1811F
            pt3.X = pt2.X + 78.74016F
            e.Graphics.DrawLine(p, pt2, pt3)
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Far
            pt1.X = pt2.X + (pt3.X - pt2.X) / 2
            pt1.Y = pt2.Y
            str = "6×" & Format(計算結果.安定結果.e, "0.000")
            e.Graphics.DrawString(str, f22, Brushes.Black, pt1, sf)
            sf.LineAlignment = StringAlignment.Near
            e.Graphics.DrawString(Format(計算条件.擁壁形状.底幅, "#,##0.000"), f22, Brushes.Black, pt1, sf)
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            pt1.X = pt3.X + 2
            pt1.Y = pt3.Y
            e.Graphics.DrawString("）", f22, Brushes.Black, pt1, sf)
            pt1.X = e.PageSettings.Margins.Left + 84.64566658993155
            pt1.Y = pt2.Y + f22.GetHeight * 3
            e.Graphics.DrawString("＝", f22, Brushes.Black, pt1, sf)
            pt1.X = e.PageSettings.Margins.Left + 118.11023F
            ' As with q1, the value shown is the stored q2.
            str = Format(計算結果.安定結果.q2, "#,##0.000") & "kN/m2"
            e.Graphics.DrawString(str, f22, Brushes.Black, pt1, sf)
        ElseIf Math.Abs(計算結果.安定結果.e) <= (計算条件.擁壁形状.底幅 / 3.0F) Then
            '1-1-1.支圧応力度
            If 計算結果.安定結果.e > 0 Then
                ' For e > 0 in the middle range, only q1 gets a formula and q2 is printed as a
                ' bare value.
                pt1.X = e.PageSettings.Margins.Left + 59.055115F
                pt1.Y = e.MarginBounds.Height - 413.3858F
                e.Graphics.DrawString("ｑ１ ＝", f22, Brushes.Black, pt1, sf)
                pt2.X = e.PageSettings.Margins.Left + 118.11023F
                pt2.Y = pt1.Y + f22.GetHeight / 2.0F + 3.0F
                pt3.X = e.PageSettings.Margins.Left + 157.48032F
                pt3.Y = pt2.Y
                e.Graphics.DrawLine(p, pt2, pt3)
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Far
                pt1.X = pt2.X + (pt3.X - pt2.X) / 2
                pt1.Y = pt2.Y
                ' The numerator is 2ΣV over 3d, and this form has no bracketed factor after the
                ' bar, so the equals row follows straight on.
                e.Graphics.DrawString("２ΣＶ", f22, Brushes.Black, pt1, sf)
                sf.LineAlignment = StringAlignment.Near
                e.Graphics.DrawString("３ｄ", f22, Brushes.Black, pt1, sf)
                sf.Alignment = StringAlignment.Near
                sf.LineAlignment = StringAlignment.Center
                pt1.X = e.PageSettings.Margins.Left + 84.64566658993155
                pt1.Y = pt2.Y + f22.GetHeight * 3
                e.Graphics.DrawString("＝", f22, Brushes.Black, pt1, sf)
                pt2.X = e.PageSettings.Margins.Left + 118.11023F
                pt2.Y = pt2.Y + f22.GetHeight * 3
                pt3.X = pt2.X + 78.74016F
                pt3.Y = pt2.Y
                e.Graphics.DrawLine(p, pt2, pt3)
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Far
                pt1.X = pt2.X + (pt3.X - pt2.X) / 2
                pt1.Y = pt2.Y
                str = "2×" & Format(計算結果.荷重集計.ΣV, "#,##0.000")
                e.Graphics.DrawString(str, f22, Brushes.Black, pt1, sf)
                sf.LineAlignment = StringAlignment.Near
                ' d is read from 荷重集計 and printed as given, with no arithmetic applied to it.
                str = "3×" & Format(計算結果.荷重集計.d, "#,##0.000")
                e.Graphics.DrawString(str, f22, Brushes.Black, pt1, sf)
                sf.Alignment = StringAlignment.Near
                sf.LineAlignment = StringAlignment.Center
                pt1.X = e.PageSettings.Margins.Left + 84.64566658993155
                pt1.Y = pt2.Y + f22.GetHeight * 3
                e.Graphics.DrawString("＝", f22, Brushes.Black, pt1, sf)
                pt1.X = e.PageSettings.Margins.Left + 118.11023F
                str = Format(計算結果.安定結果.q1, "#,##0.000") & "kN/m2"
                e.Graphics.DrawString(str, f22, Brushes.Black, pt1, sf)

                ' Here q2 is value only. sf is still Near/Center from the last reset, so this
                ' label is centred on pt1.Y instead of hanging from it as in the first branch.
                pt1.X = e.PageSettings.Margins.Left + 59.055115F
                pt1.Y = pt1.Y + f22.GetHeight * 3
                e.Graphics.DrawString("ｑ２ ＝", f22, Brushes.Black, pt1, sf)
                pt1.X = e.PageSettings.Margins.Left + 118.11023F
                str = Format(計算結果.安定結果.q2, "#,##0.000") & "kN/m2"
                e.Graphics.DrawString(str, f22, Brushes.Black, pt1, sf)
            Else
                ' When e is not positive, the roles are swapped: q1 is printed as a bare value and
                ' q2 gets the 2ΣV/3d formula. sf is still at its starting Near/Near here.
                pt1.X = e.PageSettings.Margins.Left + 59.055115F
                pt1.Y = e.MarginBounds.Height - 413.3858F
                e.Graphics.DrawString("ｑ１ ＝", f22, Brushes.Black, pt1, sf)
                pt1.X = e.PageSettings.Margins.Left + 118.11023F
                str = Format(計算結果.安定結果.q1, "#,##0.000") & "kN/m2"
                e.Graphics.DrawString(str, f22, Brushes.Black, pt1, sf)

                pt1.X = e.PageSettings.Margins.Left + 59.055115F
                pt1.Y = pt1.Y + f22.GetHeight * 3
                e.Graphics.DrawString("ｑ２ ＝", f22, Brushes.Black, pt1, sf)
                pt2.X = e.PageSettings.Margins.Left + 118.11023F
                pt2.Y = pt1.Y + f22.GetHeight / 2.0F + 3.0F
                pt3.X = e.PageSettings.Margins.Left + 157.48032F
                pt3.Y = pt2.Y
                e.Graphics.DrawLine(p, pt2, pt3)
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Far
                pt1.X = pt2.X + (pt3.X - pt2.X) / 2
                pt1.Y = pt2.Y
                e.Graphics.DrawString("２ΣＶ", f22, Brushes.Black, pt1, sf)
                sf.LineAlignment = StringAlignment.Near
                e.Graphics.DrawString("３ｄ", f22, Brushes.Black, pt1, sf)
                sf.Alignment = StringAlignment.Near
                sf.LineAlignment = StringAlignment.Center
                pt1.X = e.PageSettings.Margins.Left + 84.64566658993155
                pt1.Y = pt2.Y + f22.GetHeight * 3
                e.Graphics.DrawString("＝", f22, Brushes.Black, pt1, sf)
                pt2.X = e.PageSettings.Margins.Left + 118.11023F
                pt2.Y = pt2.Y + f22.GetHeight * 3
                pt3.X = pt2.X + 78.74016F
                pt3.Y = pt2.Y
                e.Graphics.DrawLine(p, pt2, pt3)
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Far
                pt1.X = pt2.X + (pt3.X - pt2.X) / 2
                pt1.Y = pt2.Y
                str = "2×" & Format(計算結果.荷重集計.ΣV, "#,##0.000")
                e.Graphics.DrawString(str, f22, Brushes.Black, pt1, sf)
                sf.LineAlignment = StringAlignment.Near
                ' The denominator uses B minus d instead of d; with B = 3.000 and d = 0.900 it
                ' prints "3×2.100".
                str = "3×" & Format(計算条件.擁壁形状.底幅 - 計算結果.荷重集計.d, "#,##0.000")
                e.Graphics.DrawString(str, f22, Brushes.Black, pt1, sf)
                sf.Alignment = StringAlignment.Near
                sf.LineAlignment = StringAlignment.Center
                pt1.X = e.PageSettings.Margins.Left + 84.64566658993155
                pt1.Y = pt2.Y + f22.GetHeight * 3
                e.Graphics.DrawString("＝", f22, Brushes.Black, pt1, sf)
                pt1.X = e.PageSettings.Margins.Left + 118.11023F
                str = Format(計算結果.安定結果.q2, "#,##0.000") & "kN/m2"
                e.Graphics.DrawString(str, f22, Brushes.Black, pt1, sf)
            End If
        Else
            '1-1-1.支圧応力度
            If 計算結果.安定結果.e > 0 Then
                ' When |e| exceeds B/3, the formula shown is 4ΣV over B, again only for the side
                ' chosen by the sign of e.
                pt1.X = e.PageSettings.Margins.Left + 59.055115F
                pt1.Y = e.MarginBounds.Height - 413.3858F
                e.Graphics.DrawString("ｑ１ ＝", f22, Brushes.Black, pt1, sf)
                pt2.X = e.PageSettings.Margins.Left + 118.11023F
                pt2.Y = pt1.Y + f22.GetHeight / 2.0F + 3.0F
                pt3.X = e.PageSettings.Margins.Left + 157.48032F
                pt3.Y = pt2.Y
                e.Graphics.DrawLine(p, pt2, pt3)
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Far
                pt1.X = pt2.X + (pt3.X - pt2.X) / 2
                pt1.Y = pt2.Y
                e.Graphics.DrawString("４ΣＶ", f22, Brushes.Black, pt1, sf)
                sf.LineAlignment = StringAlignment.Near
                e.Graphics.DrawString("Ｂ", f22, Brushes.Black, pt1, sf)
                sf.Alignment = StringAlignment.Near
                sf.LineAlignment = StringAlignment.Center
                pt1.X = e.PageSettings.Margins.Left + 84.64566658993155
                pt1.Y = pt2.Y + f22.GetHeight * 3
                e.Graphics.DrawString("＝", f22, Brushes.Black, pt1, sf)
                pt2.X = e.PageSettings.Margins.Left + 118.11023F
                pt2.Y = pt2.Y + f22.GetHeight * 3
                pt3.X = pt2.X + 78.74016F
                pt3.Y = pt2.Y
                e.Graphics.DrawLine(p, pt2, pt3)
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Far
                pt1.X = pt2.X + (pt3.X - pt2.X) / 2
                pt1.Y = pt2.Y
                str = "4×" & Format(計算結果.荷重集計.ΣV, "#,##0.000")
                e.Graphics.DrawString(str, f22, Brushes.Black, pt1, sf)
                sf.LineAlignment = StringAlignment.Near
                ' The denominator is B alone, with no multiplier in front of it.
                str = Format(計算条件.擁壁形状.底幅, "#,##0.000")
                e.Graphics.DrawString(str, f22, Brushes.Black, pt1, sf)
                sf.Alignment = StringAlignment.Near
                sf.LineAlignment = StringAlignment.Center
                pt1.X = e.PageSettings.Margins.Left + 84.64566658993155
                pt1.Y = pt2.Y + f22.GetHeight * 3
                e.Graphics.DrawString("＝", f22, Brushes.Black, pt1, sf)
                pt1.X = e.PageSettings.Margins.Left + 118.11023F
                str = Format(計算結果.安定結果.q1, "#,##0.000") & "kN/m2"
                e.Graphics.DrawString(str, f22, Brushes.Black, pt1, sf)

                pt1.X = e.PageSettings.Margins.Left + 59.055115F
                pt1.Y = pt1.Y + f22.GetHeight * 3
                e.Graphics.DrawString("ｑ２ ＝", f22, Brushes.Black, pt1, sf)
                pt1.X = e.PageSettings.Margins.Left + 118.11023F
                str = Format(計算結果.安定結果.q2, "#,##0.000") & "kN/m2"
                e.Graphics.DrawString(str, f22, Brushes.Black, pt1, sf)
            Else
                ' The e-not-positive case mirrors the branch above: q1 is value only, and q2
                ' carries the 4ΣV/B formula.
                pt1.X = e.PageSettings.Margins.Left + 59.055115F
                pt1.Y = e.MarginBounds.Height - 413.3858F
                e.Graphics.DrawString("ｑ１ ＝", f22, Brushes.Black, pt1, sf)
                pt1.X = e.PageSettings.Margins.Left + 118.11023F
                str = Format(計算結果.安定結果.q1, "#,##0.000") & "kN/m2"
                e.Graphics.DrawString(str, f22, Brushes.Black, pt1, sf)

                pt1.X = e.PageSettings.Margins.Left + 59.055115F
                pt1.Y = pt1.Y + f22.GetHeight * 3
                e.Graphics.DrawString("ｑ２ ＝", f22, Brushes.Black, pt1, sf)
                pt2.X = e.PageSettings.Margins.Left + 118.11023F
                pt2.Y = pt1.Y + f22.GetHeight / 2.0F + 3.0F
                pt3.X = e.PageSettings.Margins.Left + 157.48032F
                pt3.Y = pt2.Y
                e.Graphics.DrawLine(p, pt2, pt3)
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Far
                pt1.X = pt2.X + (pt3.X - pt2.X) / 2
                pt1.Y = pt2.Y
                e.Graphics.DrawString("４ΣＶ", f22, Brushes.Black, pt1, sf)
                sf.LineAlignment = StringAlignment.Near
                e.Graphics.DrawString("Ｂ", f22, Brushes.Black, pt1, sf)
                sf.Alignment = StringAlignment.Near
                sf.LineAlignment = StringAlignment.Center
                pt1.X = e.PageSettings.Margins.Left + 84.64566658993155
                pt1.Y = pt2.Y + f22.GetHeight * 3
                e.Graphics.DrawString("＝", f22, Brushes.Black, pt1, sf)
                pt2.X = e.PageSettings.Margins.Left + 118.11023F
                pt2.Y = pt2.Y + f22.GetHeight * 3
                pt3.X = pt2.X + 78.74016F
                pt3.Y = pt2.Y
                e.Graphics.DrawLine(p, pt2, pt3)
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Far
                pt1.X = pt2.X + (pt3.X - pt2.X) / 2
                pt1.Y = pt2.Y
                str = "4×" & Format(計算結果.荷重集計.ΣV, "#,##0.000")
                e.Graphics.DrawString(str, f22, Brushes.Black, pt1, sf)
                sf.LineAlignment = StringAlignment.Near
                str = Format(計算条件.擁壁形状.底幅, "#,##0.000")
                e.Graphics.DrawString(str, f22, Brushes.Black, pt1, sf)
                sf.Alignment = StringAlignment.Near
                sf.LineAlignment = StringAlignment.Center
                pt1.X = e.PageSettings.Margins.Left + 84.64566658993155
                pt1.Y = pt2.Y + f22.GetHeight * 3
                e.Graphics.DrawString("＝", f22, Brushes.Black, pt1, sf)
                pt1.X = e.PageSettings.Margins.Left + 118.11023F
                str = Format(計算結果.安定結果.q2, "#,##0.000") & "kN/m2"
                e.Graphics.DrawString(str, f22, Brushes.Black, pt1, sf)
            End If
        End If

        ' An exact zero κh selects the ordinary limit qa. Any other value, even a very small one,
        ' switches both checks to the raised limit qa×1.5.
        If 計算条件.地震荷重.κh = 0.0 Then
            If 計算結果.安定結果.q1 <= 計算条件.支持地盤.ｑａ Then
                pb = Brushes.Blue
                pt1.X = e.PageSettings.Margins.Left + 59.055115F
                ' pt1.Y is still the last result row of whichever branch ran, and every branch
                ' leaves sf at Near/Center, so this line is centred three line heights lower.
                pt1.Y = pt1.Y + f22.GetHeight * 3
                str = "q1 = " & Format(計算結果.安定結果.q1, "#,##0.000") & "kN/m2 ≦ 許容支持力：qa = " & _
                            Format(計算条件.支持地盤.ｑａ, "#,##0.000") & "kN/m2 ・・・・ＯＫ"
                e.Graphics.DrawString(str, f22, pb, pt1, sf)
            Else
                pb = Brushes.Red
                pt1.X = e.PageSettings.Margins.Left + 59.055115F
                pt1.Y = pt1.Y + f22.GetHeight * 3
                str = "q1 = " & Format(計算結果.安定結果.q1, "#,##0.000") & "kN/m2 ＞ 許容支持力：qa = " & _
                            Format(計算条件.支持地盤.ｑａ, "#,##0.000") & "kN/m2 ・・・・ＮＧ"
                e.Graphics.DrawString(str, f22, pb, pt1, sf)
            End If
        Else
            ' For example, with qa = 200.000 the limit becomes 300.000, so q1 = 250.000 prints in
            ' blue as OK. Equality also counts as OK because the test is "<=".
            If 計算結果.安定結果.q1 <= 計算条件.支持地盤.ｑａ * 1.5 Then
                pb = Brushes.Blue
                pt1.X = e.PageSettings.Margins.Left + 59.055115F
                pt1.Y = pt1.Y + f22.GetHeight * 3
                str = "q1 = " & Format(計算結果.安定結果.q1, "#,##0.000") & "kN/m2 ≦ 許容支持力：qa×1.5 = " & _
                            Format(計算条件.支持地盤.ｑａ * 1.5, "#,##0.000") & "kN/m2 ・・・・ＯＫ"
                e.Graphics.DrawString(str, f22, pb, pt1, sf)
            Else
                pb = Brushes.Red
                pt1.X = e.PageSettings.Margins.Left + 59.055115F
                pt1.Y = pt1.Y + f22.GetHeight * 3
                str = "q1 = " & Format(計算結果.安定結果.q1, "#,##0.000") & "kN/m2 ＞ 許容支持力：qa×1.5 = " & _
                            Format(計算条件.支持地盤.ｑａ * 1.5, "#,##0.000") & "kN/m2 ・・・・ＮＧ"
                e.Graphics.DrawString(str, f22, pb, pt1, sf)
            End If
        End If
        ' q2 is judged on its own against the same limit rule, on the row below the q1 judgement,
        ' and its result does not depend on the q1 outcome.
        If 計算条件.地震荷重.κh = 0.0 Then
            If 計算結果.安定結果.q2 <= 計算条件.支持地盤.ｑａ Then
                pb = Brushes.Blue
                pt1.X = e.PageSettings.Margins.Left + 59.055115F
                pt1.Y = pt1.Y + f22.GetHeight * 3
                str = "q2 = " & Format(計算結果.安定結果.q2, "#,##0.000") & "kN/m2 ≦ 許容支持力：qa = " & _
                            Format(計算条件.支持地盤.ｑａ, "#,##0.000") & "kN/m2 ・・・・ＯＫ"
                e.Graphics.DrawString(str, f22, pb, pt1, sf)
            Else
                pb = Brushes.Red
                pt1.X = e.PageSettings.Margins.Left + 59.055115F
                pt1.Y = pt1.Y + f22.GetHeight * 3
                str = "q2 = " & Format(計算結果.安定結果.q2, "#,##0.000") & "kN/m2 ＞ 許容支持力：qa = " & _
                            Format(計算条件.支持地盤.ｑａ, "#,##0.000") & "kN/m2 ・・・・ＮＧ"
                e.Graphics.DrawString(str, f22, pb, pt1, sf)
            End If
        Else
            If 計算結果.安定結果.q2 <= 計算条件.支持地盤.ｑａ * 1.5 Then
                pb = Brushes.Blue
                pt1.X = e.PageSettings.Margins.Left + 59.055115F
                pt1.Y = pt1.Y + f22.GetHeight * 3
                str = "q2 = " & Format(計算結果.安定結果.q2, "#,##0.000") & "kN/m2 ≦ 許容支持力：qa ×1.5= " & _
                            Format(計算条件.支持地盤.ｑａ * 1.5, "#,##0.000") & "kN/m2 ・・・・ＯＫ"
                e.Graphics.DrawString(str, f22, pb, pt1, sf)
            Else
                pb = Brushes.Red
                pt1.X = e.PageSettings.Margins.Left + 59.055115F
                pt1.Y = pt1.Y + f22.GetHeight * 3
                str = "q2 = " & Format(計算結果.安定結果.q2, "#,##0.000") & "kN/m2 ＞ 許容支持力：qa×1.5 = " & _
                            Format(計算条件.支持地盤.ｑａ * 1.5, "#,##0.000") & "kN/m2 ・・・・ＮＧ"
                e.Graphics.DrawString(str, f22, pb, pt1, sf)
            End If
        End If

        ' The pen, font and StringFormat were created here and are released here. The brushes come
        ' from the shared Brushes set and are not disposed.
        p.Dispose()
        f22.Dispose()
        sf.Dispose()

    End Sub

End Module
