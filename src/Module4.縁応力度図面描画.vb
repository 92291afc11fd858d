' Draws one printed page that checks the edge stress of a plain-concrete wall section. The page
' holds a title and a scaled cross-section of the wall and its backfill. Over the base it draws
' the axial force N at eccentricity e, a moment arc and the edge stresses σc1 and σc2. It ends
' with the formula σc = N/A ± N·e/W and A and W worked out from the base width. Everything goes
' straight onto the PrintPage Graphics: millimetre lengths are divided by 0.254 to give hundredths
' of an inch, the unit the margins use, and wall dimensions are multiplied by a fitted scale.
' Option Strict Off lets the Single results be assigned to the Integer fields of Point and
' Rectangle without explicit conversions.
Option Strict Off

Imports Microsoft.VisualBasic
Imports System
Imports System.Drawing.Printing
Imports System.Math

Partial Module Module4

    ''' <summary>
    ''' Reads the wall shape from 計算条件 and σc1, σc2 and e from 計算結果, and writes nothing back
    ''' although all three are passed ByRef.
    ''' </summary>
    Private Sub 縁応力度図面描画(ByRef 計算条件 As Class1.計算条件, ByRef 計算結果 As Class1.計算結果, ByRef e As PrintPageEventArgs)

        '作画線の準備
        Dim pn_gs As New Pen(Brushes.Black, 1)      '実線細線
        Dim pn_gt As New Pen(Brushes.Black, 2)      '実線太線
        ' Its dash style and caps are changed step by step below, so each later line drawn with it
        ' inherits whatever the previous drawing left set.
        Dim pn_gw As New Pen(Brushes.Black, 1)      '点線細線

        Dim Ph = New Point '表題の基点
        Dim P0 = New Point '壁基本図形の基点
        Dim P1 = New Point '壁勾配形状への基点
        Dim Pt = New Point '文字位置計算用ポイント
        Dim Rt = New Rectangle

        '文字の準備
        Dim fn16 = New Font("ＭＳ　ゴシック", 16)
        Dim fn14 = New Font("ＭＳ　ゴシック", 14)
        Dim fn11 = New Font("ＭＳ　ゴシック", 11)
        Dim fn10 = New Font("ＭＳ　ゴシック", 10)

        Dim sf = New StringFormat

        Dim Kz As Class1.形状

        ' Length in millimetres of the largest stress ordinate under the base; it is also part of
        ' the height kept free in the vertical fit.
        Dim Ksz As Integer = 20 'mm

        Dim Kw As Integer
        Dim Skw As Single

        ' Page units per metre of drawing; the initial 80 is always replaced by the fit below.
        Dim Scale_l As Single = 80

        Kz.天幅 = 計算条件.擁壁形状.天幅     '[mm]
        Kz.壁高 = 計算条件.擁壁形状.壁高     '[m]
        Kz.底幅 = 計算条件.擁壁形状.底幅     '[m]
        Kz.前Ｎ = 計算条件.擁壁形状.前Ｎ     '[-]
        Kz.背Ｎ = 計算条件.擁壁形状.背Ｎ     '[-]
        Kz.平坦 = 計算条件.擁壁形状.平坦     '[mm]
        Kz.盛高 = 計算条件.擁壁形状.盛高     '[m]
        Kz.盛Ｎ = 計算条件.擁壁形状.盛Ｎ     '[-]

        '----------------------------------------------------------------
        'タイトル
        '----------------------------------------------------------------
        '作画基点
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Near

        Ph.X = e.PageSettings.Margins.Left
        Ph.Y = e.PageSettings.Margins.Top
        e.Graphics.DrawString("§４．部材の安全性の照査", fn16, Brushes.Black, Ph, sf)

        Ph.X = e.PageSettings.Margins.Left + 10 / 0.254!
        Ph.Y = e.PageSettings.Margins.Top + fn14.GetHeight + 25
        e.Graphics.DrawString("１）無筋コンクリート断面の縁応力度に対する安全性の照査", fn14, Brushes.Black, Ph, sf)

        '作画基点
        Dim Ha = Kz.壁高 + Kz.盛高
        ' Total horizontal extent: front batter, crown, flat berm, fill slope and the extra 1 m of
        ' fill top drawn later.
        Dim La As Single = Kz.壁高 * Kz.前Ｎ + Kz.天幅 + Kz.平坦 + Kz.盛高 * Kz.盛Ｎ + 1.0
        ' Fits by height first: the margin height less 160 mm (100 + 10 + Ksz + 30) is spread over
        ' wall plus fill height, e.g. 900 units left and Ha = 3 give 300 units per metre.
        Scale_l = (e.MarginBounds.Height - (100 + 10 + Ksz + 30) / 0.254!) / Ha
        ' If that scale would make the figure wider than the margin width less 30 mm, the width
        ' governs instead, so the figure stays inside both limits.
        If ((e.MarginBounds.Width - 30 / 0.254!) <= (La * Scale_l)) Then
            Scale_l = (e.MarginBounds.Width - 30 / 0.254!) / La
        End If

        ' Toe of the wall, 30 mm in from the left margin and 110 mm up from the margin-box height;
        ' later base-level coordinates repeat this same expression.
        P0.X = e.PageSettings.Margins.Left + 30 / 0.254!
        P0.Y = e.MarginBounds.Height - ((100 + 10) / 0.254!)

        '背面グラフ描画(底辺部)
        P1.X = P0.X + (Kz.壁高 * Kz.前Ｎ * Scale_l)
        ' The front face rises by the wall height and moves right by wall height × front batter; Y
        ' decreases upward on the page.
        P1.Y = P0.Y - (Kz.壁高 * Scale_l)
        e.Graphics.DrawLine(pn_gt, P0, P1) '起点から第１点までの直線
        P0 = P1

        '天幅描画
        P1.X = P0.X + (Kz.天幅 * Scale_l)
        ' Crown: only X moves, so the line stays at the top level.
        e.Graphics.DrawLine(pn_gt, P0, P1) '起点から第１点までの直線
        P0 = P1

        '背面勾配部
        P1.X = P0.X + (Kz.壁高 * Kz.背Ｎ * Scale_l)
        ' The back face returns to base level, so its foot lies front batter + crown + back batter
        ' from the toe.
        P1.Y = e.MarginBounds.Height - ((100 + 10) / 0.254!) '擁壁下端鉛直線なし時
        e.Graphics.DrawLine(pn_gt, P0, P1) '起点から第１点までの直線

        ' Back at the toe, so the base line runs to the heel point still held in P1.
        P0.X = e.PageSettings.Margins.Left + 30 / 0.254!
        P0.Y = e.MarginBounds.Height - ((100 + 10) / 0.254!)
        e.Graphics.DrawLine(pn_gt, P0, P1) '起点から第１点までの直線

        '盛土面計算基点
        If (Kz.盛高 > 0) Then
            ' The fill surface starts at the back edge of the crown.
            P0.X = e.PageSettings.Margins.Left + 30 / 0.254! _
            + (Kz.壁高 * Kz.前Ｎ + Kz.天幅) * Scale_l

            P0.Y = e.MarginBounds.Height - (100 + 10) / 0.254! _
                    - Kz.壁高 * Scale_l

            ' A flat berm, when present, is drawn level before the fill slope begins.
            If (Kz.平坦 > 0) Then

                P1.X = P0.X + Kz.平坦 * Scale_l
                P1.Y = P0.Y
                e.Graphics.DrawLine(pn_gt, P0, P1) '起点から第１点までの直線
                P0 = P1

                ' The slope rises by the fill height over a run of fill height × fill slope.
                P1.X = P0.X + Kz.盛高 * Kz.盛Ｎ * Scale_l
                P1.Y = P1.Y - Kz.盛高 * Scale_l
                e.Graphics.DrawLine(pn_gt, P0, P1) '起点から第１点までの直線

            Else

                P1.X = P0.X + Kz.盛高 * Kz.盛Ｎ * Scale_l
                P1.Y = P0.Y - Kz.盛高 * Scale_l
                e.Graphics.DrawLine(pn_gt, P0, P1) '起点から第１点までの直線

            End If
            ' P0 holds the top of the fill slope in either branch.
            P0 = P1

            '盛土天端描画
            P1.X = P0.X + (1.0F * Scale_l)
            ' The fill top is a fixed 1 m horizontal, matching the 1.0 added into La.
            e.Graphics.DrawLine(pn_gt, P0, P1) '起点から第１点までの直線

        Else

            ' Without fill, only a 1 m level ground line from the back of the crown is drawn.
            P0.X = e.PageSettings.Margins.Left + 30 / 0.254! _
            + (Kz.壁高 * Kz.前Ｎ + Kz.天幅) * Scale_l

            P0.Y = e.MarginBounds.Height - (100 + 10) / 0.254! _
                   - Kz.壁高 * Scale_l

            P1.X = P0.X + (1.0F * Scale_l)
            P1.Y = P0.Y
            e.Graphics.DrawLine(pn_gt, P0, P1) '起点から第１点までの直線

        End If

        'σc作画
        P0.X = e.PageSettings.Margins.Left + 30 / 0.254! _
               + Kz.底幅 / 2 * Scale_l

        ' Dash-dot centroid line through the middle of the base width, from one fifth of the wall
        ' height above the base to 5 mm below it.
        P0.Y = e.MarginBounds.Height _
                - ((100 + 10) / 0.254! _
                + Kz.壁高 / 5 * Scale_l)  '5分の1位置

        P1.X = P0.X '中央位置
        P1.Y = e.MarginBounds.Height - ((100 + 5) / 0.254!)
        pn_gw.DashStyle = Drawing2D.DashStyle.DashDot
        e.Graphics.DrawLine(pn_gw, P0, P1) '起点から第１点までの直線

        '外荷重起点作画
        P0.X = e.PageSettings.Margins.Left + 30 / 0.254! _
               + (Kz.底幅 / 2 - 計算結果.応力荷重集計.e / 1000) * Scale_l

        P0.Y = e.MarginBounds.Height - _
                ((100 + 10) / 0.254! _
                + Kz.壁高 / 3 * Scale_l)

        P1.X = P0.X
        P1.Y = e.MarginBounds.Height - ((100 + 10) / 0.254!)
        pn_gw.DashStyle = Drawing2D.DashStyle.Solid
        ' The arrowhead sits at P1, on the base.
        pn_gw.CustomEndCap = New Drawing2D.AdjustableArrowCap(6, 6, True)
        e.Graphics.DrawLine(pn_gw, P0, P1) '起点から第１点までの直線

        'ｅ記号代入位置
        If (計算結果.壁応力度.σc1 <> 計算結果.壁応力度.σc2) Then

            ' The arc shows only when the edge stresses differ, and its arrowhead goes on the side
            ' chosen by which edge is larger.
            If (計算結果.壁応力度.σc1 > 計算結果.壁応力度.σc2) Then
                ' Setting EndCap replaces the custom cap left from the load arrow, so the arrow is
                ' added again here; in the other branch the same call leaves only the start
                ' arrowhead.
                pn_gw.EndCap = Drawing2D.LineCap.NoAnchor
                pn_gw.CustomEndCap = New Drawing2D.AdjustableArrowCap(6, 6, True)
            Else
                pn_gw.CustomStartCap = New Drawing2D.AdjustableArrowCap(6, 6, True)
                pn_gw.EndCap = Drawing2D.LineCap.NoAnchor
            End If

            ' Bounding square of a circle whose diameter is one third of the wall height, centred
            ' on the base midpoint.
            Rt.Width = Abs(Kz.壁高 / 3 * Scale_l)
            Rt.Height = Abs(Kz.壁高 / 3 * Scale_l)
            Rt.X = e.PageSettings.Margins.Left + 30 / 0.254! _
                   + Kz.底幅 / 2 * Scale_l _
                   - Rt.Width / 2

            Rt.Y = e.MarginBounds.Height _
                   - (100 + 10) / 0.254! _
                   - Rt.Height / 2

            ' Start 0 with sweep −180 traces the upper half from the right over the top to the
            ' left, so the end cap points left and the start cap right.
            e.Graphics.DrawArc(pn_gw, Rt, 0, -180)

        End If

        'Ｍ作画
        If (計算結果.壁応力度.σc1 <> 計算結果.壁応力度.σc2) Then

            ' Clears the caps left by the arc; only the end cap is set again below, so just the
            ' tip at the base centre has an arrowhead.
            pn_gw.StartCap = Drawing2D.LineCap.NoAnchor
            pn_gw.EndCap = Drawing2D.LineCap.NoAnchor

            ' A horizontal arrow 2 mm above the base points at the base centre from 50 units
            ' beyond the right edge when σc1 is larger, otherwise from 50 units beyond the left
            ' edge.
            If (計算結果.壁応力度.σc1 > 計算結果.壁応力度.σc2) Then

                P0.X = e.PageSettings.Margins.Left + 30 / 0.254! _
                       + (Kz.底幅) * Scale_l + 50

                P0.Y = e.MarginBounds.Height - (100 + 10 + 2) / 0.254!
                P1.X = e.PageSettings.Margins.Left + 30 / 0.254! _
                       + (Kz.底幅 / 2) * Scale_l

                P1.Y = P0.Y

            Else

                P0.X = e.PageSettings.Margins.Left + 30 / 0.254! - 50

                P0.Y = e.MarginBounds.Height - (100 + 10 + 2) / 0.254!
                P1.X = e.PageSettings.Margins.Left + 30 / 0.254! _
                       + (Kz.底幅 / 2) * Scale_l

                P1.Y = P0.Y

            End If

            pn_gw.DashStyle = Drawing2D.DashStyle.Solid
            pn_gw.CustomEndCap = New Drawing2D.AdjustableArrowCap(6, 6, True)
            e.Graphics.DrawLine(pn_gw, P0, P1) '起点から第１点までの直線

        End If


        ' Both edges in compression: ordinates hang from a baseline 5 mm below the base, the
        ' larger stress Ksz long and the smaller in proportion.
        If ((計算結果.壁応力度.σc1 >= 0) And (計算結果.壁応力度.σc2 >= 0)) Then

            P0.X = e.PageSettings.Margins.Left + 30 / 0.254!
            P0.Y = e.MarginBounds.Height - ((100 + 5) / 0.254!)

            P1.X = P0.X + Kz.底幅 * Scale_l
            P1.Y = P0.Y
            e.Graphics.DrawLine(pn_gt, P0, P1) '起点から第１点までの直線

            ' Baseline Y kept for placing the σc1 and σc2 labels.
            Kw = P0.Y
            ' Arrowheads sit at the baseline end and point up toward the base.
            pn_gt.CustomStartCap = New Drawing2D.AdjustableArrowCap(6, 6, True)
            P1.X = P0.X
            If (計算結果.壁応力度.σc1 >= 計算結果.壁応力度.σc2) Then
                P1.Y = P0.Y + Ksz / 0.254!
            Else
                ' E.g. σc1 = 0.1 and σc2 = 0.2 give a left ordinate of 20 × 0.5 = 10 mm and a
                ' right one of 20 mm.
                P1.Y = P0.Y + Ksz * (計算結果.壁応力度.σc1 / 計算結果.壁応力度.σc2) / 0.254!
            End If
            e.Graphics.DrawLine(pn_gt, P0, P1) '起点から第１点までの直線

            P0.X = P0.X + Kz.底幅 * Scale_l
            P1.X = P0.X
            If (計算結果.壁応力度.σc2 >= 計算結果.壁応力度.σc1) Then
                P1.Y = P0.Y + Ksz / 0.254!
            Else
                P1.Y = P0.Y + Ksz * (計算結果.壁応力度.σc2 / 計算結果.壁応力度.σc1) / 0.254!
            End If
            e.Graphics.DrawLine(pn_gt, P0, P1) '起点から第１点までの直線

            ' The closing line between the two tips has no arrowhead.
            pn_gt.StartCap = Drawing2D.LineCap.NoAnchor
            P0.X = e.PageSettings.Margins.Left + 30 / 0.254!
            If (計算結果.壁応力度.σc1 >= 計算結果.壁応力度.σc2) Then
                P0.Y = P0.Y + Ksz / 0.254!
            Else
                ' P0.Y is still the baseline, so this recomputes the left tip.
                P0.Y = P0.Y + Ksz * (計算結果.壁応力度.σc1 / 計算結果.壁応力度.σc2) / 0.254!
            End If
            e.Graphics.DrawLine(pn_gt, P0, P1) '起点から第１点までの直線

        Else

            'スケール計算
            Skw = Ksz / Abs(計算結果.壁応力度.σc1 - 計算結果.壁応力度.σc2) '底面長単位［１００ミリ］相当表示幅

            ' Skw is millimetres per stress unit, set so the spread between σc1 and σc2 fills Ksz;
            ' the baseline drops by the smaller stress × Skw so the tensile tip lands 5 mm below
            ' the base.
            P0.X = e.PageSettings.Margins.Left + 30 / 0.254!
            ' E.g. σc1 = 0.3 and σc2 = −0.1 give Skw = 50, a baseline 10 mm below the base, the
            ' σc2 tip 5 mm below the base and the σc1 tip 15 mm under the baseline.
            If (計算結果.壁応力度.σc1 >= 計算結果.壁応力度.σc2) Then
                P0.Y = e.MarginBounds.Height - ((100 + 5 + 計算結果.壁応力度.σc2 * Skw) / 0.254!)
            Else
                P0.Y = e.MarginBounds.Height - ((100 + 5 + 計算結果.壁応力度.σc1 * Skw) / 0.254!)
            End If

            Kw = P0.Y

            P1.X = P0.X + Kz.底幅 * Scale_l
            P1.Y = P0.Y
            e.Graphics.DrawLine(pn_gt, P0, P1) '起点から第１点までの直線

            P1.X = P0.X
            ' Ordinates follow the sign of the stress: positive goes down from the baseline and
            ' negative goes up toward the base.
            P1.Y = P0.Y + 計算結果.壁応力度.σc1 * Skw / 0.254!
            pn_gt.CustomStartCap = New Drawing2D.AdjustableArrowCap(6, 6, True)
            e.Graphics.DrawLine(pn_gt, P0, P1) '起点から第１点までの直線

            P0.X = P0.X + Kz.底幅 * Scale_l
            P1.X = P0.X
            P1.Y = P0.Y + 計算結果.壁応力度.σc2 * Skw / 0.254!
            e.Graphics.DrawLine(pn_gt, P0, P1) '起点から第１点までの直線

            pn_gt.StartCap = Drawing2D.LineCap.NoAnchor
            P0.X = e.PageSettings.Margins.Left + 30 / 0.254!
            ' The left tip is recomputed from the baseline still held in P0.Y.
            P0.Y = P0.Y + 計算結果.壁応力度.σc1 * Skw / 0.254!
            e.Graphics.DrawLine(pn_gt, P0, P1) '起点から第１点までの直線

        End If

        '記号代入
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far

        ' The Ｎ label sits on top of the load arrow, half a font size to the right and
        ' bottom-centred.
        Pt.X = e.PageSettings.Margins.Left + 30 / 0.254! _
                + (Kz.底幅 / 2 - 計算結果.応力荷重集計.e / 1000) * Scale_l _
                + (fn10.Size / 2)

        Pt.Y = e.MarginBounds.Height _
               - ((100 + 10) / 0.254! _
               + Kz.壁高 / 3 * Scale_l)

        e.Graphics.DrawString("Ｎ", fn10, Brushes.Black, Pt, sf)

        'Ｍ代入
        If (計算結果.壁応力度.σc1 <> 計算結果.壁応力度.σc2) Then

            ' Ｍ goes just outside the arc on its arrowhead side, right-aligned at the left end or
            ' left-aligned at the right end.
            If (計算結果.壁応力度.σc1 > 計算結果.壁応力度.σc2) Then

                sf.Alignment = StringAlignment.Far
                sf.LineAlignment = StringAlignment.Far
                Pt.X = e.PageSettings.Margins.Left + 30 / 0.254! _
                       + Kz.底幅 / 2 * Scale_l _
                       - (Rt.Width / 2)

                Pt.Y = e.MarginBounds.Height _
                       - (100 + 10) / 0.254! _
                       - (fn10.Size / 2)

            Else

                sf.Alignment = StringAlignment.Near
                sf.LineAlignment = StringAlignment.Far
                Pt.X = e.PageSettings.Margins.Left + 30 / 0.254! _
                       + Kz.底幅 / 2 * Scale_l _
                       + (Rt.Width / 2)

                Pt.Y = e.MarginBounds.Height _
                       - (100 + 10) / 0.254! _
                       - (fn10.Size / 2)

            End If
            e.Graphics.DrawString("Ｍ", fn10, Brushes.Black, Pt, sf)

        End If

        If (計算結果.壁応力度.σc1 <> 計算結果.壁応力度.σc2) Then
            ' Dimension line for e at one fifth of the wall height, from the centroid line to the
            ' load line, with small open arrowheads at both ends.
            pn_gw.CustomStartCap = New Drawing2D.AdjustableArrowCap(3, 3, False)
            pn_gw.CustomEndCap = New Drawing2D.AdjustableArrowCap(3, 3, False)
            P0.X = e.PageSettings.Margins.Left + 30 / 0.254! _
                   + (Kz.底幅 / 2) * Scale_l

            P0.Y = e.MarginBounds.Height - _
                    ((100 + 10) / 0.254! _
                    + Kz.壁高 / 5 * Scale_l)

            P1.X = e.PageSettings.Margins.Left + 30 / 0.254! _
                   + (Kz.底幅 / 2 - 計算結果.応力荷重集計.e / 1000) * Scale_l
            P1.Y = P0.Y
            e.Graphics.DrawLine(pn_gw, P0, P1) '起点から第１点までの直線

            ' Midpoint of the dimension line; moving left by e/2 matches the load line lying left
            ' of the centre by e.
            Pt.X = P0.X - (計算結果.応力荷重集計.e / 1000 / 2) * Scale_l
            Pt.Y = P0.Y
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Far
            e.Graphics.DrawString("ｅ", fn10, Brushes.Black, Pt, sf)
        End If

        If (計算結果.壁応力度.σc1 <> 計算結果.壁応力度.σc2) Then

            ' Ｓ goes at the outer end of the horizontal arrow, aligned away from it.
            If (計算結果.壁応力度.σc1 > 計算結果.壁応力度.σc2) Then

                sf.Alignment = StringAlignment.Far
                sf.LineAlignment = StringAlignment.Far
                Pt.X = e.PageSettings.Margins.Left + 30 / 0.254! _
                       + (Kz.底幅) * Scale_l + 50

                Pt.Y = e.MarginBounds.Height - (100 + 10 + 2) / 0.254!
            Else
                sf.Alignment = StringAlignment.Near
                sf.LineAlignment = StringAlignment.Far
                Pt.X = e.PageSettings.Margins.Left + 30 / 0.254! - 50

                Pt.Y = e.MarginBounds.Height - (100 + 10 + 2) / 0.254!
            End If
            e.Graphics.DrawString("Ｓ", fn10, Brushes.Black, Pt, sf)

        End If

        'σｃ１数値記入
        Pt.X = e.PageSettings.Margins.Left + 30 / 0.254! - 1 / 0.254!
        ' Both labels use the baseline height kept in Kw: σc1 is right-aligned 1 mm left of the
        ' toe and σc2 left-aligned 1 mm past the heel.
        Pt.Y = Kw
        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Center
        e.Graphics.DrawString("σc1", fn10, Brushes.Black, Pt, sf)

        'σｃ２数値記入
        Pt.X = Pt.X + Kz.底幅 * Scale_l + 2 / 0.254!
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        e.Graphics.DrawString("σc2", fn10, Brushes.Black, Pt, sf)

        '----------------------------------------------------------------
        'σc計算書
        '----------------------------------------------------------------
        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Center
        Pt.X = e.PageSettings.Margins.Left + 45 / 0.254!
        ' The formula block starts 40 mm below the base level (110 − Ksz − 20 mm from the bottom
        ' reference), clear of the stress diagram.
        Pt.Y = e.MarginBounds.Height - ((100 + 10 - Ksz - 20) / 0.254!)
        e.Graphics.DrawString("σc ＝", fn11, Brushes.Black, Pt, sf)

        ' Fraction bars are sized by the font's point size taken as page units; the numerator is
        ' drawn bottom-aligned on the bar and the denominator top-aligned under it at the same
        ' point.
        P0.X = Pt.X + (fn11.Size / 2)
        P0.Y = Pt.Y

        P1.X = P0.X + (fn11.Size * 2)
        P1.Y = P0.Y
        e.Graphics.DrawLine(pn_gs, P0, P1) '起点から第１点までの直線

        sf.Alignment = StringAlignment.Center '文字列を中央揃え、文字を下端揃え
        sf.LineAlignment = StringAlignment.Far
        Pt.X = P0.X + fn11.Size
        Pt.Y = P0.Y
        e.Graphics.DrawString("Ｎ", fn11, Brushes.Black, Pt, sf)

        sf.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString("Ａ", fn11, Brushes.Black, Pt, sf)

        Pt.X = P1.X + fn11.Size
        sf.LineAlignment = StringAlignment.Center
        e.Graphics.DrawString("±", fn11, Brushes.Black, Pt, sf)

        ' A second bar, four font sizes long, holds Ｎ・ｅ over Ｗ centred on it.
        P0.X = Pt.X + fn11.Size
        P0.Y = Pt.Y
        P1.X = P0.X + (fn11.Size * 4)
        P1.Y = P0.Y
        e.Graphics.DrawLine(pn_gs, P0, P1) '起点から第１点までの直線

        sf.Alignment = StringAlignment.Center '文字列を中央揃え、文字を下端揃え
        sf.LineAlignment = StringAlignment.Far
        Pt.X = P0.X + fn11.Size * 2
        Pt.Y = P0.Y
        e.Graphics.DrawString("Ｎ・ｅ", fn11, Brushes.Black, Pt, sf)

        sf.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString("Ｗ", fn11, Brushes.Black, Pt, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Near
        ' Legend rows put the symbols right-aligned at 45 mm and the descriptions left-aligned at
        ' 50 mm, each row one font size plus 15 units below the last.
        Pt.X = e.PageSettings.Margins.Left + 15 / 0.254!
        Pt.Y = Pt.Y + fn11.Size + 25
        e.Graphics.DrawString("ここに、", fn11, Brushes.Black, Pt, sf)

        sf.Alignment = StringAlignment.Far
        Pt.X = e.PageSettings.Margins.Left + 45 / 0.254!
        e.Graphics.DrawString("σc：", fn11, Brushes.Black, Pt, sf)

        sf.Alignment = StringAlignment.Near
        Pt.X = e.PageSettings.Margins.Left + 50 / 0.254!
        Dim str1 = "コンクリート断面の縁応力度　(N/mm2)"
        e.Graphics.DrawString(str1, fn11, Brushes.Black, Pt, sf)

        sf.Alignment = StringAlignment.Far
        Pt.X = e.PageSettings.Margins.Left + 45 / 0.254!
        Pt.Y = Pt.Y + fn11.Size + 15
        e.Graphics.DrawString("Ｎ：", fn11, Brushes.Black, Pt, sf)

        sf.Alignment = StringAlignment.Near
        Pt.X = e.PageSettings.Margins.Left + 50 / 0.254!
        str1 = "軸方向力　(kN)"
        e.Graphics.DrawString(str1, fn11, Brushes.Black, Pt, sf)

        sf.Alignment = StringAlignment.Far
        Pt.X = e.PageSettings.Margins.Left + 45 / 0.254!
        Pt.Y = Pt.Y + fn11.Size + 15

        e.Graphics.DrawString("Ａ：", fn11, Brushes.Black, Pt, sf)

        sf.Alignment = StringAlignment.Near
        Pt.X = e.PageSettings.Margins.Left + 50 / 0.254!
        str1 = "コンクリート全断面積　(mm2)"
        e.Graphics.DrawString(str1, fn11, Brushes.Black, Pt, sf)

        sf.Alignment = StringAlignment.Far
        Pt.X = e.PageSettings.Margins.Left + 45 / 0.254!
        Pt.Y = Pt.Y + fn11.Size + 15
        e.Graphics.DrawString("ｅ：", fn11, Brushes.Black, Pt, sf)

        sf.Alignment = StringAlignment.Near
        Pt.X = e.PageSettings.Margins.Left + 50 / 0.254!
        str1 = "コンクリート断面の図心軸から軸方向力の作用点までの距離　(mm)"
        e.Graphics.DrawString(str1, fn11, Brushes.Black, Pt, sf)

        sf.Alignment = StringAlignment.Far
        Pt.X = e.PageSettings.Margins.Left + 45 / 0.254!
        Pt.Y = Pt.Y + fn11.Size + 15
        e.Graphics.DrawString("Ｗ：", fn11, Brushes.Black, Pt, sf)

        sf.Alignment = StringAlignment.Near
        Pt.X = e.PageSettings.Margins.Left + 50 / 0.254!
        str1 = "コンクリート断面の図心軸に関する断面係数　(mm3)"
        e.Graphics.DrawString(str1, fn11, Brushes.Black, Pt, sf)

        ' Section values for a 1000 mm width across the base width converted from m to mm: A = Kw1
        ' × Kw2 and W = Kw1 × Kw2² / 6, e.g. a 1.5 m base gives A = 1,500,000 mm2 and W =
        ' 375,000,000 mm3.
        Dim Kw1 As Single = 1000
        Dim Kw2 As Single = 計算条件.擁壁形状.底幅 * 1000.0
        Dim Kwt As Double = Kw1 * (Kw2 ^ 2) / 6

        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Center
        Pt.X = e.PageSettings.Margins.Left + 45 / 0.254!
        Pt.Y = Pt.Y + fn11.Size + 50
        e.Graphics.DrawString("Ａ ＝", fn11, Brushes.Black, Pt, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        ' The #,##0 format prints thousands separators and no decimals.
        str1 = Format(Kw1, "#,##0") & "×" & Format(Kw2, "#,##0")
        Pt.X = Pt.X + fn10.Size
        e.Graphics.DrawString(str1, fn11, Brushes.Black, Pt, sf)

        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Center
        Pt.X = e.PageSettings.Margins.Left + 45 / 0.254!
        Pt.Y = Pt.Y + fn11.Size + 15
        e.Graphics.DrawString("＝", fn11, Brushes.Black, Pt, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        str1 = Format(Kw1 * Kw2, "#,##0") & "mm2"
        Pt.X = Pt.X + fn11.Size
        e.Graphics.DrawString(str1, fn11, Brushes.Black, Pt, sf)


        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Center
        Pt.X = e.PageSettings.Margins.Left + 45 / 0.254!
        Pt.Y = Pt.Y + fn11.Size + 35
        e.Graphics.DrawString("Ｗ ＝", fn11, Brushes.Black, Pt, sf)

        ' W's numerator is written as text ending in ^2, and its character count sets the bar
        ' length at one font size per character.
        str1 = Format(Kw1, "#,##0") & "×" & Format(Kw2, "#,##0") & "^2"

        P0.X = Pt.X + (fn11.Size)
        P0.Y = Pt.Y
        P1.X = P0.X + str1.Length * fn11.Size
        P1.Y = P0.Y
        e.Graphics.DrawLine(pn_gs, P0, P1) '起点から第１点までの直線

        sf.Alignment = StringAlignment.Center '文字列を中央揃え、文字を下端揃え
        sf.LineAlignment = StringAlignment.Far
        ' The numerator above and the ６ below are both centred on the bar's midpoint.
        Pt.X = P0.X + str1.Length * fn11.Size / 2
        Pt.Y = P0.Y
        e.Graphics.DrawString(str1, fn11, Brushes.Black, Pt, sf)

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString("６", fn11, Brushes.Black, Pt, sf)

        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Center
        Pt.X = e.PageSettings.Margins.Left + 45 / 0.254!
        Pt.Y = Pt.Y + fn11.Size + 35
        e.Graphics.DrawString("＝", fn11, Brushes.Black, Pt, sf)

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        ' Kwt is shown rounded to a whole number.
        str1 = Format(Kwt, "#,##0") & "mm3"
        Pt.X = Pt.X + fn11.Size
        e.Graphics.DrawString(str1, fn11, Brushes.Black, Pt, sf)

        ' Releases the pens, fonts and StringFormat created at the start of the method.
        pn_gs.Dispose()
        pn_gt.Dispose()
        pn_gw.Dispose()
        fn16.Dispose()
        fn14.Dispose()
        fn11.Dispose()
        fn10.Dispose()
        sf.Dispose()

    End Sub

End Module
