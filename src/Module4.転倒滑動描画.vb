' Draws the overturning and sliding stability checks onto a printed page, reading inputs from 計算条件
' and results from 計算結果. Each check is laid out as a fraction: a horizontal bar, with the
' numerator drawn above it by bottom-aligning text at the bar's y and the denominator drawn below
' it by top-aligning at the same point. The seismic coefficient κh chooses the criteria: B/6 and
' Fs ≥ 1.5 when it is zero, and B/3 and Fs ≥ 1.2 otherwise. The substituted rows are coloured blue
' when the criterion is met and red when it is not. Point1, Point2, Point3, the pen and the string
' format are reused from row to row, so each row depends on the alignment and colour left by the
' previous one.
Partial Module Module4

    '転倒・滑動
    Private Sub 転倒滑動描画(ByRef 計算条件 As Class1.計算条件, ByRef 計算結果 As Class1.計算結果, ByRef e As System.Drawing.Printing.PrintPageEventArgs)

        ' Point stores integer coordinates, so the single-precision offsets below are rounded when
        ' they are assigned.
        Dim Point1 As New Point
        Dim Point2 As New Point
        Dim Point3 As New Point
        Dim Pen1 As New Pen(Brushes.Black, 1)
        Dim Font2 As New Font("ＭＳ　ゴシック", 14)
        Dim Font3 As New Font("ＭＳ　ゴシック", 11)
        Dim StringFormat1 As New StringFormat
        Dim strFuhyoji As String
        Dim brsColor As Brush
        StringFormat1.Alignment = StringAlignment.Near

        Point1.X = e.PageSettings.Margins.Left + 39.37008F
        Point1.Y = e.PageSettings.Margins.Top
        e.Graphics.DrawString("２）転倒に対する安定性の照査", Font2, Brushes.Black, Point1, StringFormat1)

        Point1.X = e.PageSettings.Margins.Left + 59.055115F
        ' Each new row goes one line height plus 50 below the previous row's y.
        Point1.Y = Point1.Y + Font3.GetHeight + 50
        e.Graphics.DrawString("偏心量：ｅ≦", Font3, Brushes.Black, Point1, StringFormat1)

        Point2.X = e.PageSettings.Margins.Left + 157.48032F
        ' The fraction bar sits half a line plus 3 below the row's top, near the vertical middle
        ' of the label text.
        Point2.Y = Point1.Y + Font3.GetHeight / 2 + 3
        Point3.X = e.PageSettings.Margins.Left + 196.85039F
        Point3.Y = Point2.Y
        e.Graphics.DrawLine(Pen1, Point2, Point3)
        StringFormat1.Alignment = StringAlignment.Center
        ' Far line alignment puts the bottom of the text on the bar, so "Ｂ" appears above it as
        ' the numerator; switching to Near afterwards places the divisor under the bar at the same
        ' point.
        StringFormat1.LineAlignment = StringAlignment.Far
        Point1.X = Point2.X + (Point3.X - Point2.X) / 2
        Point1.Y = Point2.Y
        e.Graphics.DrawString("Ｂ", Font3, Brushes.Black, Point1, StringFormat1)
        ' A zero κh selects the divisor 6, and any other value selects 3.
        If 計算条件.地震荷重.κh = 0 Then
            StringFormat1.LineAlignment = StringAlignment.Near
            e.Graphics.DrawString("６", Font3, Brushes.Black, Point1, StringFormat1)
        Else
            StringFormat1.LineAlignment = StringAlignment.Near
            e.Graphics.DrawString("３", Font3, Brushes.Black, Point1, StringFormat1)
        End If

        StringFormat1.Alignment = StringAlignment.Near
        ' Center line alignment centres the trailing text vertically on the bar.
        StringFormat1.LineAlignment = StringAlignment.Center
        Point1.X = Point3.X + 2
        Point1.Y = Point3.Y
        e.Graphics.DrawString("・・・・ＯＫ", Font3, Brushes.Black, Point1, StringFormat1)

        ' Far alignment right-aligns the value, so its "≦" or "＞" ends just before the bar starts.
        StringFormat1.Alignment = StringAlignment.Far
        Point1.X = e.PageSettings.Margins.Left + 149.6063F
        Point1.Y = Point1.Y + Font3.GetHeight + 50
        ' Example: with B = 3.000, κh = 0 and e = 0.420, the limit is 0.500, so the row prints
        ' "0.420m ≦" in blue. With e = 0.600 it prints "0.600m ＞" in red. A negative κh satisfies
        ' neither clause and is drawn red.
        If (計算条件.地震荷重.κh = 0 And 計算結果.安定結果.e <= 計算条件.擁壁形状.底幅 / 6) Or _
            (計算条件.地震荷重.κh > 0 And 計算結果.安定結果.e <= 計算条件.擁壁形状.底幅 / 3) Then
            strFuhyoji = Format(計算結果.安定結果.e, "#,##0.000") & "m ≦"
            brsColor = Brushes.Blue
            ' The pen colour follows the verdict so that the bar matches the text.
            Pen1.Brush = Brushes.Blue
        Else
            strFuhyoji = Format(計算結果.安定結果.e, "#,##0.000") & "m ＞"
            brsColor = Brushes.Red
            Pen1.Brush = Brushes.Red
        End If
        e.Graphics.DrawString(strFuhyoji, Font3, brsColor, Point1, StringFormat1)
        Point2.X = e.PageSettings.Margins.Left + 157.48032F
        Point2.Y = Point1.Y
        Point3.X = e.PageSettings.Margins.Left + 216.53543F
        Point3.Y = Point2.Y
        e.Graphics.DrawLine(Pen1, Point2, Point3)
        StringFormat1.Alignment = StringAlignment.Center
        StringFormat1.LineAlignment = StringAlignment.Far
        Point1.X = Point2.X + (Point3.X - Point2.X) / 2
        Point1.Y = Point2.Y
        strFuhyoji = Format(計算条件.擁壁形状.底幅, "#,##0.000")
        e.Graphics.DrawString(strFuhyoji, Font3, brsColor, Point1, StringFormat1)
        If 計算条件.地震荷重.κh = 0 Then
            StringFormat1.LineAlignment = StringAlignment.Near
            e.Graphics.DrawString("6", Font3, brsColor, Point1, StringFormat1)
        Else
            StringFormat1.LineAlignment = StringAlignment.Near
            e.Graphics.DrawString("3", Font3, brsColor, Point1, StringFormat1)
        End If
        StringFormat1.Alignment = StringAlignment.Near
        StringFormat1.LineAlignment = StringAlignment.Center
        Point1.X = Point3.X + 2
        Point1.Y = Point3.Y
        ' Any κh other than zero uses B/3 here, and the limit is printed after "＝". For example, B
        ' = 3.000 with κh = 0.2 gives "＝1.000m".
        If 計算条件.地震荷重.κh = 0 Then
            If 計算結果.安定結果.e <= 計算条件.擁壁形状.底幅 / 6 Then
                strFuhyoji = "＝" & Format(計算条件.擁壁形状.底幅 / 6, "#,##0.000") & "m ・・・・ＯＫ"
            Else
                strFuhyoji = "＝" & Format(計算条件.擁壁形状.底幅 / 6, "#,##0.000") & "m ・・・・ＮＧ"
            End If
        Else
            If 計算結果.安定結果.e <= 計算条件.擁壁形状.底幅 / 3 Then
                strFuhyoji = "＝" & Format(計算条件.擁壁形状.底幅 / 3, "#,##0.000") & "m ・・・・ＯＫ"
            Else
                strFuhyoji = "＝" & Format(計算条件.擁壁形状.底幅 / 3, "#,##0.000") & "m ・・・・ＮＧ"
            End If
        End If
        e.Graphics.DrawString(strFuhyoji, Font3, brsColor, Point1, StringFormat1)

        StringFormat1.Alignment = StringAlignment.Near
        Point1.X = e.PageSettings.Margins.Left + 39.37008F
        ' The sliding section is placed a third of the way down the margin bounds, independent of
        ' where the overturning rows ended.
        Point1.Y = e.PageSettings.Margins.Top + e.MarginBounds.Height / 3
        e.Graphics.DrawString("３）滑動に対する安定性の照査", Font2, Brushes.Black, Point1, StringFormat1)

        Point1.X = e.PageSettings.Margins.Left + 59.055115F
        Point1.Y = Point1.Y + Font3.GetHeight + 50
        e.Graphics.DrawString("滑動安全率：Ｆｓ＝", Font3, Brushes.Black, Point1, StringFormat1)

        Point2.X = e.PageSettings.Margins.Left + 196.85039F
        Point2.Y = Point1.Y
        Point3.X = e.PageSettings.Margins.Left + 314.96063F
        Point3.Y = Point2.Y
        ' The eccentricity row left the pen blue or red, so it is reset to black for the formula
        ' bar and the substitution bar.
        Pen1.Brush = Brushes.Black
        e.Graphics.DrawLine(Pen1, Point2, Point3)
        StringFormat1.Alignment = StringAlignment.Center
        StringFormat1.LineAlignment = StringAlignment.Far
        Point1.X = Point2.X + (Point3.X - Point2.X) / 2
        Point1.Y = Point2.Y
        ' When 指針 is 0, the cohesion term uses the base width B; any other value uses Be, which is
        ' taken from 計算結果 further down.
        If 計算条件.指針 = 0 Then
            e.Graphics.DrawString("ΣＶ・μ＋Ｃｂ・Ｂ", Font3, Brushes.Black, Point1, StringFormat1)
        Else
            e.Graphics.DrawString("ΣＶ・μ＋Ｃｂ・Ｂe", Font3, Brushes.Black, Point1, StringFormat1)
        End If
        StringFormat1.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString("ΣＨ", Font3, Brushes.Black, Point1, StringFormat1)
        StringFormat1.Alignment = StringAlignment.Near
        StringFormat1.LineAlignment = StringAlignment.Center
        Point1.X = Point3.X + 2
        Point1.Y = Point3.Y
        If 計算条件.地震荷重.κh = 0 Then
            strFuhyoji = "≧１．５・・・・ＯＫ"
        Else
            strFuhyoji = "≧１．２・・・・ＯＫ"
        End If
        e.Graphics.DrawString(strFuhyoji, Font3, Brushes.Black, Point1, StringFormat1)
        ' The substitution row is drawn in black regardless of the verdict.
        brsColor = Brushes.Black

        StringFormat1.LineAlignment = StringAlignment.Center
        Point1.X = e.PageSettings.Margins.Left + 173.22835F
        ' The substitution row sits four line heights below the formula bar.
        Point1.Y = Point2.Y + Font3.GetHeight * 4
        e.Graphics.DrawString("＝", Font3, brsColor, Point1, StringFormat1)
        Point2.X = e.PageSettings.Margins.Left + 196.85039F
        Point2.Y = Point1.Y
        Point3.X = e.PageSettings.Margins.Left + 433.07086F
        Point3.Y = Point2.Y
        e.Graphics.DrawLine(Pen1, Point2, Point3)
        StringFormat1.Alignment = StringAlignment.Center
        StringFormat1.LineAlignment = StringAlignment.Far
        Point1.X = Point2.X + (Point3.X - Point2.X) / 2
        Point1.Y = Point2.Y
        If 計算条件.指針 = 0 Then
            strFuhyoji = Format(計算結果.荷重集計.ΣV, "#,##0.000") & "×"
            strFuhyoji = strFuhyoji & Format(計算条件.支持地盤.μ, "0.000") & "＋"
            strFuhyoji = strFuhyoji & Format(計算条件.支持地盤.Ｃb, "0.000") & "×"
            strFuhyoji = strFuhyoji & Format(計算条件.擁壁形状.底幅, "#,##0.000")
        Else
            strFuhyoji = Format(計算結果.荷重集計.ΣV, "#,##0.000") & "×"
            strFuhyoji = strFuhyoji & Format(計算条件.支持地盤.μ, "0.000") & "＋"
            strFuhyoji = strFuhyoji & Format(計算条件.支持地盤.Ｃb, "0.000") & "×"
            strFuhyoji = strFuhyoji & Format(計算結果.安定結果.Be, "#,##0.000")
        End If
        e.Graphics.DrawString(strFuhyoji, Font3, brsColor, Point1, StringFormat1)
        StringFormat1.LineAlignment = StringAlignment.Near
        strFuhyoji = Format(計算結果.荷重集計.ΣH, "#,##0.000")
        e.Graphics.DrawString(strFuhyoji, Font3, brsColor, Point1, StringFormat1)


        ' Example: Fs = 1.350 passes with κh > 0 (≥ 1.2) and is drawn blue, but fails with κh = 0
        ' (< 1.5) and is drawn red.
        If (計算条件.地震荷重.κh = 0 And 計算結果.安定結果.Fs >= 1.5) Or _
                (計算条件.地震荷重.κh > 0 And 計算結果.安定結果.Fs >= 1.2) Then
            brsColor = Brushes.Blue
            Pen1.Brush = Brushes.Blue
        Else
            brsColor = Brushes.Red
            Pen1.Brush = Brushes.Red
        End If
        StringFormat1.Alignment = StringAlignment.Near
        StringFormat1.LineAlignment = StringAlignment.Center
        Point1.X = e.PageSettings.Margins.Left + 173.22835F
        ' Point2.Y still holds the substitution row, so the result row lands four line heights
        ' below it.
        Point1.Y = Point2.Y + Font3.GetHeight * 4
        e.Graphics.DrawString("＝", Font3, brsColor, Point1, StringFormat1)
        ' The result text starts where the bars start, just to the right of "＝".
        Point1.X = e.PageSettings.Margins.Left + 196.85039F
        If 計算条件.地震荷重.κh = 0 Then
            If 計算結果.安定結果.Fs >= 1.5 Then
                strFuhyoji = Format(計算結果.安定結果.Fs, "0.000") & "≧" & Format(1.5, "0.0") & "・・・・ＯＫ"
            Else
                strFuhyoji = Format(計算結果.安定結果.Fs, "0.000") & "＜" & Format(1.5, "0.0") & "・・・・ＮＧ"
            End If
        Else
            If 計算結果.安定結果.Fs >= 1.2 Then
                strFuhyoji = Format(計算結果.安定結果.Fs, "0.000") & "≧" & Format(1.2, "0.0") & "・・・・ＯＫ"
            Else
                strFuhyoji = Format(計算結果.安定結果.Fs, "0.000") & "＜" & Format(1.2, "0.0") & "・・・・ＮＧ"
            End If
        End If
        e.Graphics.DrawString(strFuhyoji, Font3, brsColor, Point1, StringFormat1)

        ' Only the objects created in this routine are disposed; the Brushes members are shared
        ' and are left alone.
        Pen1.Dispose()
        Font2.Dispose()
        Font3.Dispose()
        StringFormat1.Dispose()
    End Sub

End Module
