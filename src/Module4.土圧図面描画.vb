' Draws the earth-pressure figure onto a printed page: a retaining wall section, the ground behind
' it, the trial slip plane, and the load, force and angle symbols used in the pressure
' calculation. The wall shape comes from literal values, so the figure does not change with any
' input. Every position starts from one origin, the wall's lower left corner: 10 mm right of the
' left margin, and 90 mm (354.3307 units) above MarginBounds.Height. Metres times スケール are added
' to that origin. Pen caps, dash styles, StringFormat alignment and Graphics transforms are shared
' state that each block sets, relies on or resets, so the blocks must stay in their order.
Partial Module Module4

    ''' <summary>
    ''' Uses only e.Graphics, e.PageSettings.Margins and e.MarginBounds from the event arguments;
    ''' e.HasMorePages is not set here.
    ''' </summary>
    Private Sub 土圧図面描画(ByRef e As System.Drawing.Printing.PrintPageEventArgs)

        '寸法線用ペン
        Dim myPen2 As New System.Drawing.Pen(Brushes.Black, 1)
        '断面線用ペン
        Dim myPen As New System.Drawing.Pen(Brushes.Black, 2)
        'その他の線用ペン
        Dim myPen3 As New System.Drawing.Pen(Brushes.Black, 1)
        'ポイント定義
        Dim titlePoint, myStartPoint, myEndPoint, JF_Str, KF_Str As New System.Drawing.Point
        ' Integer rectangle reused as the bounding box of the angle arcs; 79 units is about 20 mm
        ' (79 × 0.254), so those arcs have a radius of about 10 mm.
        Dim arcPoint As New Rectangle

        '擁壁各寸法定義
        Dim myJyohekiData As New Class1.形状         '擁壁形状各寸法値

        '各フォントの定義
        Dim fnt5 As New Font("ＭＳ　ゴシック", 14)
        Dim fnt2 As New Font("ＭＳ　ゴシック", 11)
        '各文字列描画の書式設定
        Dim sf As New StringFormat()

        ' スケール is the drawing scale: 100 page units per metre. The printer page unit is 1/100 inch
        ' (0.254 mm), so 1 m of wall is drawn as 1 inch, and a value in millimetres divided by
        ' 0.254F becomes page units, e.g. 10 mm → 39.37.
        Dim スケール, sunpou_siro10 As Single            '実寸10mm
        ' 3 mm in the same convention as sunpou_siro10; divided by 0.254F it becomes about 11.81
        ' units, used as the height of the load arrows and as small gaps.
        Dim sunpou_siro3 As Single                '実寸3mm
        ' Angle of the back face from the vertical: 背Ｎ is the face's horizontal run per metre of
        ' height, as the outline below shows, so α = atan(背Ｎ).
        Dim α As Single                        '背面勾配の角度
        ' Angle of the fill slope from the horizontal: 盛Ｎ is run per unit of rise, so β =
        ' atan(1/盛Ｎ); for example, 盛Ｎ = 1.5 gives about 33.7°.
        Dim β As Single                      '盛土法面の角度

        '計算結果を格納する変数
        Dim pi As Single                                    '円周率
        ' Two thirds of φ, so with φ = 30° it is 20°, held in radians like the other angles.
        Dim δ As Single                                '壁面摩擦角δ
        ' t is fixed at 55° and m at 0.5 m; the ω arc below sweeps a literal 55 degrees, so it
        ' matches t only while t stays 55°.
        Dim t, m As Single                                   'すべり面の角度、根入(m)

        Dim φ As Single    '内部摩擦角φ

        sunpou_siro10 = 10
        sunpou_siro3 = 3

        ' Literal dimensions, so every call draws the same schematic wall whatever the calculation
        ' inputs are.
        myJyohekiData.DataSet(0.3, 1.8, 2.5, 0.3, 0.3, 1.0, 0.5, 1.5)

        ' pi holds π and is used only for degree/radian conversion.
        pi = Math.PI    'ラジアン
        α = Math.Atan(myJyohekiData.背Ｎ / 1)
        β = Math.Atan(1 / myJyohekiData.盛Ｎ)

        '平成１３年国交省基準に関する技術資料（国土交通省）　Ｐ１－２８
        φ = 30 * (pi / 180)
        δ = (2 / 3) * φ
        '第一すべり面の角度(55度)
        t = 55 * (pi / 180)
        '根入(m)
        m = 0.5
        '寸法線の垂直間隔
        スケール = 100
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        '文字列描画の書式設定をStringAlignment.Near/Near(左/上側揃え)に設定する。
        sf.Alignment = StringAlignment.Near
        ' sf is one shared object; each later label sets only the alignments it needs and
        ' otherwise inherits whatever was set last.
        sf.LineAlignment = StringAlignment.Near

        'ポイント
        titlePoint.X = e.PageSettings.Margins.Left + 39.37008F
        ' Title sits on the top margin, 10 mm (39.37008 units) right of the left margin.
        titlePoint.Y = e.PageSettings.Margins.Top
        e.Graphics.DrawString("２）土圧", fnt5, Brushes.Black, titlePoint, sf)

        '各点の座標設定
        'ポイント
        myStartPoint.X = e.PageSettings.Margins.Left + 39.37008F               '      (ｘ,ｙ)
        ' Point stores Integer coordinates, so each Single assigned is rounded to a whole page
        ' unit; for example, the 7.8740153F (2 mm) offsets below become 8. This Y is the base
        ' line, and the same expression recurs for every base-level point, so all copies must
        ' change together.
        myStartPoint.Y = e.MarginBounds.Height - 354.3307F '
        ' Front face: the run is 壁高·前Ｎ and the rise is 壁高; Y is subtracted because page Y grows
        ' downward.
        myEndPoint.X = myStartPoint.X + myJyohekiData.壁高 * myJyohekiData.前Ｎ * スケール '
        myEndPoint.Y = myStartPoint.Y - myJyohekiData.壁高 * スケール '
        e.Graphics.DrawLine(myPen, myStartPoint, myEndPoint)

        myStartPoint = myEndPoint
        myEndPoint.X = myStartPoint.X + myJyohekiData.天幅 * スケール
        e.Graphics.DrawLine(myPen, myStartPoint, myEndPoint)

        myStartPoint = myEndPoint
        ' Back face, running from the top back corner down to the base line and moving right by
        ' 壁高·背Ｎ.
        myEndPoint.X = myStartPoint.X + myJyohekiData.壁高 * myJyohekiData.背Ｎ * スケール
        myEndPoint.Y = e.MarginBounds.Height - 354.3307F
        e.Graphics.DrawLine(myPen, myStartPoint, myEndPoint)

        myStartPoint.X = e.PageSettings.Margins.Left + 39.37008F               '      (ｘ,ｙ)
        myStartPoint.Y = e.MarginBounds.Height - 354.3307F
        ' Base line from the toe to the heel; the drawn base width is 壁高·(前Ｎ + 背Ｎ) + 天幅.
        e.Graphics.DrawLine(myPen, myStartPoint, myEndPoint)

        ' Recomputes the top back corner from the origin; the ground starts here with a flat part
        ' 平坦 long.
        myStartPoint.X = e.PageSettings.Margins.Left + 39.37008F + (myJyohekiData.壁高 * myJyohekiData.前Ｎ + myJyohekiData.天幅) * スケール
        myStartPoint.Y = e.MarginBounds.Height - 354.3307F - myJyohekiData.壁高 * スケール
        myEndPoint.X = myStartPoint.X + myJyohekiData.平坦 * スケール
        myEndPoint.Y = myStartPoint.Y
        e.Graphics.DrawLine(myPen, myStartPoint, myEndPoint)

        myStartPoint = myEndPoint
        ' Fill slope, rising 盛高 over a run of 盛高·盛Ｎ.
        myEndPoint.X = myStartPoint.X + myJyohekiData.盛高 * myJyohekiData.盛Ｎ * スケール
        myEndPoint.Y = myStartPoint.Y - myJyohekiData.盛高 * スケール
        e.Graphics.DrawLine(myPen, myStartPoint, myEndPoint)

        myStartPoint = myEndPoint
        ' Horizontal top of the fill, 2 m long (200 units).
        myEndPoint.X = myStartPoint.X + 2 * スケール
        e.Graphics.DrawLine(myPen, myStartPoint, myEndPoint)
        ' Keeps the far right end of the ground line; the arrow spacing FUKE and the Z dimension
        ' are measured from it.
        KF_Str = myEndPoint

        '角度の定義
        Dim 二分角 As Single
        ' 二分角 reduces to β / 2. The dashed profile is the ground copied m lower and
        ' m·tan(β/2) to the right. For example, β = 30° gives 0.5·tan15° ≈ 0.134 m, or 13 units.
        二分角 = pi - ((pi - β) / 2) - pi / 2
        '盛土法面の縁部
        myStartPoint.X = e.PageSettings.Margins.Left + 39.37008F + (myJyohekiData.平坦 + myJyohekiData.壁高 * myJyohekiData.前Ｎ + myJyohekiData.天幅 + myJyohekiData.盛高 * myJyohekiData.盛Ｎ) * スケール
        myStartPoint.X = myStartPoint.X + m * Math.Tan(二分角) * スケール
        myStartPoint.Y = e.MarginBounds.Height - 354.3307F - (myJyohekiData.壁高 + myJyohekiData.盛高 - m) * スケール
        ' X still holds KF_Str.X from the 2 m line, so the dashed top ends at the same right edge
        ' as the ground.
        myEndPoint.Y = myStartPoint.Y
        myPen2.DashStyle = Drawing.Drawing2D.DashStyle.Dash
        e.Graphics.DrawLine(myPen2, myStartPoint, myEndPoint)
        myEndPoint = myStartPoint
        ' Runs back down-left parallel to the fill slope, 盛高 high, so the dashed profile stays m
        ' below the ground.
        myStartPoint.X = myEndPoint.X - myJyohekiData.盛高 * myJyohekiData.盛Ｎ * スケール
        myStartPoint.Y = myEndPoint.Y + myJyohekiData.盛高 * スケール
        e.Graphics.DrawLine(myPen2, myStartPoint, myEndPoint)

        myEndPoint = myStartPoint
        ' Ends at the top back corner's X plus the m·tan(β/2) offset.
        myStartPoint.X = myEndPoint.X - myJyohekiData.平坦 * スケール
        e.Graphics.DrawLine(myPen2, myStartPoint, myEndPoint)

        '第一すべり面
        myStartPoint.X = e.PageSettings.Margins.Left + 39.37008F + myJyohekiData.底幅 * スケール
        ' Slip plane starts at 底幅 from the toe on the base line.
        myStartPoint.Y = e.MarginBounds.Height - 354.3307F
        ' Horizontal run = height / tan t, where the height 盛高 + 壁高 − m reaches the dashed level;
        ' tan 55° ≈ 1.428, so the run is about 0.70 × height.
        myEndPoint.X = myStartPoint.X + (myJyohekiData.盛高 + myJyohekiData.壁高 - m) / Math.Tan(t) * スケール
        myEndPoint.Y = myStartPoint.Y - (myJyohekiData.盛高 + myJyohekiData.壁高 - m) * スケール
        myPen2.DashStyle = Drawing.Drawing2D.DashStyle.DashDot
        e.Graphics.DrawLine(myPen2, myStartPoint, myEndPoint)
        myStartPoint = myEndPoint
        ' X is unchanged, so this vertical rise of m joins the slip plane to the level of the fill
        ' top.
        myEndPoint.Y = myStartPoint.Y - m * スケール       '根入
        e.Graphics.DrawLine(myPen2, myStartPoint, myEndPoint)
        ' Restored to solid so the later myPen2 arrows and lines are not dashed.
        myPen2.DashStyle = Drawing.Drawing2D.DashStyle.Solid


        '根入
        myStartPoint.X = e.PageSettings.Margins.Left + 39.37008F + myJyohekiData.底幅 * スケール
        myStartPoint.Y = e.MarginBounds.Height - 354.3307F
        ' Horizontal reference line, 10 mm long, at the heel for the ω angle.
        myEndPoint.X = myStartPoint.X + sunpou_siro10 / 0.254F
        myEndPoint.Y = myStartPoint.Y
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)

        ' The caps are set after the reference line is drawn, so only the arc gets arrowheads.
        myPen3.CustomStartCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        myPen3.CustomEndCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        arcPoint.Width = 79
        arcPoint.Height = 79
        arcPoint.X = e.PageSettings.Margins.Left + 39.37008F + myJyohekiData.底幅 * スケール - arcPoint.Width / 2
        arcPoint.Y = e.MarginBounds.Height - 354.3307F - arcPoint.Height / 2
        ' GDI+ arc angles turn clockwise with Y pointing down, so a negative sweep turns upward,
        ' from the horizontal toward the slip plane.
        e.Graphics.DrawArc(myPen3, arcPoint, 0, -55)

        ' ω 表示
        JF_Str.X = myEndPoint.X
        ' The label goes at the end of the reference line, raised by the arc radius.
        JF_Str.Y = myEndPoint.Y - arcPoint.Height / 2
        e.Graphics.DrawString("ω", fnt2, Brushes.Black, JF_Str, sf)

        ' Setting StartCap and EndCap replaces the custom arrow caps, so the next straight line is
        ' plain.
        myPen3.StartCap = Drawing2D.LineCap.NoAnchor
        myPen3.EndCap = Drawing2D.LineCap.NoAnchor

        ' β 表示
        myStartPoint.X = e.PageSettings.Margins.Left + 39.37008F + (myJyohekiData.平坦 + myJyohekiData.壁高 * myJyohekiData.前Ｎ + myJyohekiData.天幅) * スケール
        myStartPoint.Y = e.MarginBounds.Height - 354.3307F - myJyohekiData.壁高 * スケール
        myEndPoint.X = myStartPoint.X + sunpou_siro10 / 0.254F
        myEndPoint.Y = myStartPoint.Y
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)
        myPen3.CustomStartCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        myPen3.CustomEndCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        arcPoint.Width = 79
        arcPoint.Height = 79
        arcPoint.X = myStartPoint.X - arcPoint.Width / 2
        arcPoint.Y = myStartPoint.Y - arcPoint.Height / 2
        ' Sweeps β degrees upward from the horizontal, converted from radians with 180/pi.
        e.Graphics.DrawArc(myPen3, arcPoint, 0, -β * (180 / pi))

        ' β 表示
        sf.LineAlignment = StringAlignment.Center
        JF_Str.X = myEndPoint.X
        ' Raised by half of 10 mm·tanβ, which is halfway up a line at angle β; with 盛Ｎ = 1.5 this
        ' is 39.37 × 0.667 / 2 ≈ 13 units.
        JF_Str.Y = myEndPoint.Y - (sunpou_siro10 * Math.Tan(β) / 0.254F) / 2
        e.Graphics.DrawString("β", fnt2, Brushes.Black, JF_Str, sf)

        myPen3.StartCap = Drawing2D.LineCap.NoAnchor
        myPen3.EndCap = Drawing2D.LineCap.NoAnchor


        ''''''''''''''''''''　傾斜角α(胸壁角)の表示　''''''''''''''''''''

        'α 表示
        myStartPoint.X = e.PageSettings.Margins.Left + 39.37008F + (myJyohekiData.壁高 * myJyohekiData.前Ｎ + myJyohekiData.天幅) * スケール
        ' Y is not reassigned and still holds the top-of-wall Y from the β block, so this line
        ' drops 10 mm straight down from the top back corner.
        myEndPoint.X = myStartPoint.X
        myEndPoint.Y = myStartPoint.Y + sunpou_siro10 / 0.254F
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)
        myPen3.CustomStartCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        myPen3.CustomEndCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        arcPoint.Width = 79
        arcPoint.Height = 79
        arcPoint.X = myStartPoint.X - arcPoint.Width / 2
        arcPoint.Y = myStartPoint.Y - arcPoint.Height / 2
        ' Arc from 90 − α degrees (along the back face) to 90 degrees (straight down); for
        ' example, 背Ｎ = 0.3 gives α ≈ 16.7°, so the arc runs from 73.3° to 90°.
        e.Graphics.DrawArc(myPen3, arcPoint, 90 - α * (180 / pi), α * (180 / pi))

        ' α 表示
        sf.Alignment = StringAlignment.Center
        ' The label is centred below the end of the vertical line.
        sf.LineAlignment = StringAlignment.Near
        JF_Str.X = myEndPoint.X
        JF_Str.Y = myEndPoint.Y
        e.Graphics.DrawString("α", fnt2, Brushes.Black, JF_Str, sf)

        myPen3.StartCap = Drawing2D.LineCap.NoAnchor
        myPen3.EndCap = Drawing2D.LineCap.NoAnchor


        '土圧
        myStartPoint.X = e.PageSettings.Margins.Left + 39.37008F + myJyohekiData.底幅 * スケール
        ' This is the point on the back face at a third of the wall height. It is measured back
        ' from 底幅, so it lies on the drawn face only when 底幅 equals 壁高·前Ｎ + 天幅 + 壁高·背Ｎ.
        myStartPoint.X = myStartPoint.X - (myJyohekiData.壁高 / 3 * myJyohekiData.背Ｎ) * スケール               '　2011/04/04 修正
        ' Height of the force point: one third of the wall height above the base.
        myStartPoint.Y = e.MarginBounds.Height - 354.3307F - (myJyohekiData.壁高 / 3) * スケール                       '　2011/04/04 修正
        ' Drawn in page axes, 10 mm long, pointing left and δ below the horizontal.
        myEndPoint.X = myStartPoint.X - sunpou_siro10 / 0.254F * Math.Cos(δ)
        myEndPoint.Y = myStartPoint.Y + sunpou_siro10 / 0.254F * Math.Sin(δ)
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)

        '角度表示
        e.Graphics.TranslateTransform(myStartPoint.X, myStartPoint.Y)   '点(0,0)をmyStartPointの値にずらす
        ' Translate, then rotate by 90° − α: local +x now runs down the back face and local +y is
        ' normal to it.
        e.Graphics.RotateTransform((pi / 2 - α) * (180 / pi))

        myStartPoint.X = 0
        ' Right-angle mark, 8 units (≈2 mm) on each side, showing that local y is normal to the
        ' face.
        myStartPoint.Y = 8
        myEndPoint.X = myStartPoint.X - 7.8740153F '８
        myEndPoint.Y = myStartPoint.Y
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)
        myStartPoint = myEndPoint
        myEndPoint.Y = myStartPoint.Y - 7.8740153F '８
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)

        ' A larger arrowhead at the origin marks where the force acts on the face.
        myPen3.CustomStartCap = New Drawing2D.AdjustableArrowCap(10, 10, False)
        myStartPoint.X = 0
        myStartPoint.Y = 0
        ' The direction (sinδ, cosδ) lies δ away from the normal (local +y).
        myEndPoint.X = sunpou_siro10 / 0.254F * Math.Sin(δ)
        myEndPoint.Y = sunpou_siro10 / 0.254F * Math.Cos(δ)
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)
        myPen3.CustomStartCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        myPen3.CustomEndCap = New Drawing2D.AdjustableArrowCap(5, 5, False)

        arcPoint.Width = 79
        arcPoint.Height = 79
        arcPoint.X = myStartPoint.X - arcPoint.Width / 2
        arcPoint.Y = myStartPoint.Y - arcPoint.Height / 2
        ' Arc from 90 − δ to 90 degrees, between the force line and the normal.
        e.Graphics.DrawArc(myPen3, arcPoint, 90 - δ * (180 / pi), δ * (180 / pi))

        ' The later positions are absolute page coordinates, so the rotation must be cleared
        ' first.
        e.Graphics.ResetTransform()

        'Ｐ表示
        JF_Str.X = e.PageSettings.Margins.Left + 39.37008F + myJyohekiData.底幅 * スケール
        ' Ｐ goes 5 mm left of the force point and 7 mm (27.559053 units) below it.
        JF_Str.X = JF_Str.X - ((myJyohekiData.壁高 / 3) * myJyohekiData.背Ｎ) * スケール - 19.68504F
        JF_Str.Y = e.MarginBounds.Height - 354.3307F - ((myJyohekiData.壁高 / 3) * スケール - 27.559053F)
        e.Graphics.DrawString("Ｐ", fnt2, Brushes.Black, JF_Str, sf)

        'δ表示
        JF_Str.X = e.PageSettings.Margins.Left + 39.37008F + myJyohekiData.底幅 * スケール
        ' δ goes 13 mm left and 3 mm below the force point, now left-aligned.
        JF_Str.X = JF_Str.X - ((myJyohekiData.壁高 / 3) * myJyohekiData.背Ｎ) * スケール - 51.1811F
        JF_Str.Y = e.MarginBounds.Height - 354.3307F - ((myJyohekiData.壁高 / 3) * スケール - 11.811024F)
        sf.Alignment = StringAlignment.Near
        e.Graphics.DrawString("δ", fnt2, Brushes.Black, JF_Str, sf)

        myPen3.StartCap = Drawing2D.LineCap.NoAnchor
        myPen3.EndCap = Drawing2D.LineCap.NoAnchor

        '荷重
        myStartPoint.X = e.PageSettings.Margins.Left + 39.37008F + (myJyohekiData.壁高 * myJyohekiData.前Ｎ + myJyohekiData.天幅) * スケール
        ' Vertical extension lines start 6 mm above the wall top and rise 盛高 plus 10 mm.
        myStartPoint.Y = e.MarginBounds.Height - 354.3307F - myJyohekiData.壁高 * スケール - sunpou_siro3 * 2 / 0.254F
        myEndPoint.X = myStartPoint.X
        myEndPoint.Y = myStartPoint.Y - myJyohekiData.盛高 * スケール - sunpou_siro10 / 0.254F
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)                                                        '荷重直線部

        ' Same line moved to the end of the flat part.
        myStartPoint.X = myStartPoint.X + myJyohekiData.平坦 * スケール
        myEndPoint.X = myStartPoint.X
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)                                                        '荷重上部

        myStartPoint.X = myStartPoint.X + myJyohekiData.盛高 * myJyohekiData.盛Ｎ * スケール
        myEndPoint.X = myStartPoint.X
        ' The start is raised by 盛高, so this line also begins 6 mm above the ground, here at the
        ' slope top.
        myStartPoint.Y = myStartPoint.Y - myJyohekiData.盛高 * スケール
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)                                                        '荷重直線下部

        ' X where the slip plane meets the ground, the same formula as the slip plane's end.
        myStartPoint.X = e.PageSettings.Margins.Left + 39.37008F + myJyohekiData.底幅 * スケール + ((myJyohekiData.盛高 + myJyohekiData.壁高 - m) / Math.Tan(t)) * スケール
        myEndPoint.X = myStartPoint.X
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)                                                        '荷重直線すべり面交点部

        ' b1 ' b4と書いているものは実際は'b1と'b4である(コード上で'が使えない為)
        myPen3.CustomStartCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        myPen3.CustomEndCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        myStartPoint.X = e.PageSettings.Margins.Left + 39.37008F + (myJyohekiData.壁高 * myJyohekiData.前Ｎ + myJyohekiData.天幅) * スケール
        ' myEndPoint.Y is still the top of the extension lines, so the b dimension lines run
        ' there.
        myStartPoint.Y = myEndPoint.Y
        myEndPoint.X = myStartPoint.X + myJyohekiData.平坦 * スケール
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)

        '影響幅b1表示
        Dim JFΔw As Single
        ' The widths of b1, b2 and b3 are kept to centre the ｑ labels later.
        JFΔw = myEndPoint.X - myStartPoint.X
        '影響幅b1表示
        sf.Alignment = StringAlignment.Center
        ' Far line alignment puts the text just above the dimension line.
        sf.LineAlignment = StringAlignment.Far
        JF_Str.X = myStartPoint.X + JFΔw / 2
        JF_Str.Y = myStartPoint.Y
        e.Graphics.DrawString("ｂ１", fnt2, Brushes.Black, JF_Str, sf)

        myStartPoint.X = myEndPoint.X
        myEndPoint.X = myStartPoint.X + myJyohekiData.盛高 * myJyohekiData.盛Ｎ * スケール
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)

        '影響幅ｂ2
        Dim JFΔw2 As Single
        JFΔw2 = myEndPoint.X - myStartPoint.X
        '影響幅b2表示
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far
        JF_Str.X = myStartPoint.X + JFΔw2 / 2
        JF_Str.Y = myStartPoint.Y
        e.Graphics.DrawString("ｂ２", fnt2, Brushes.Black, JF_Str, sf)

        myStartPoint.X = myEndPoint.X
        ' b3 runs from the slope top to the slip-plane exit.
        myEndPoint.X = (e.PageSettings.Margins.Left + 39.37008F + myJyohekiData.底幅 * スケール) + ((myJyohekiData.盛高 + myJyohekiData.壁高 - m) / Math.Tan(t)) * スケール
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)

        '影響幅b3表示
        Dim JFΔw3 As Single
        JFΔw3 = myEndPoint.X - myStartPoint.X
        '影響幅b3表示
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far
        JF_Str.X = myStartPoint.X + JFΔw3 / 2
        JF_Str.Y = myStartPoint.Y
        e.Graphics.DrawString("ｂ３", fnt2, Brushes.Black, JF_Str, sf)

        '荷重ｑ表示_________________________________________________________________________________________
        Dim FUKE As Single
        ' myStartPoint.X is the slope top here, and KF_Str.X lies 2·スケール to its right, so FUKE =
        ' 200 / 10 = 20 units between load arrows. It must be taken before myStartPoint moves.
        FUKE = (KF_Str.X - myStartPoint.X) / 10
        ' Filled arrowhead at the start point, which is on the ground; the line rises 3 mm.
        myPen2.CustomStartCap = New Drawing2D.AdjustableArrowCap(7, 7, True)
        myStartPoint.X = e.PageSettings.Margins.Left + 39.37008F + (myJyohekiData.壁高 * myJyohekiData.前Ｎ + myJyohekiData.天幅) * スケール
        myStartPoint.Y = e.MarginBounds.Height - 354.3307F - myJyohekiData.壁高 * スケール
        myEndPoint.X = myStartPoint.X
        myEndPoint.Y = myStartPoint.Y - sunpou_siro3 / 0.254F
        '平坦
        Dim Naru As Single
        Naru = myStartPoint.X + (myJyohekiData.平坦 * スケール)
        ' Do…Loop While draws at least once and then steps 20 units while X ≤ Naru; for example, a
        ' 50-unit flat gives arrows at 0, 20 and 40. FUKE is positive, so the loop ends.
        Do

            e.Graphics.DrawLine(myPen2, myStartPoint, myEndPoint)

            myStartPoint.X = myStartPoint.X + FUKE
            myEndPoint.X = myStartPoint.X


        Loop While myStartPoint.X <= Naru
        ' Arrowhead removed so the tie line across the arrow tails is plain.
        myPen2.StartCap = Drawing2D.LineCap.NoAnchor
        myStartPoint.X = e.PageSettings.Margins.Left + 39.37008F + (myJyohekiData.壁高 * myJyohekiData.前Ｎ + myJyohekiData.天幅) * スケール
        myStartPoint.Y = myEndPoint.Y
        myEndPoint.X = myStartPoint.X + (myJyohekiData.平坦 * スケール)
        e.Graphics.DrawLine(myPen2, myStartPoint, myEndPoint)
        ' ｑ is centred over the b1 width; the Center/Far alignment is carried over from the b3
        ' label.
        JF_Str.X = myStartPoint.X + JFΔw / 2
        JF_Str.Y = myStartPoint.Y
        e.Graphics.DrawString("ｑ", fnt2, Brushes.Black, JF_Str, sf)


        '盛土半分
        myPen2.CustomStartCap = New Drawing2D.AdjustableArrowCap(7, 7, True)
        ' myEndPoint is the right end of the tie line; the start is lowered 3 mm back onto the
        ' ground at the end of the flat.
        myStartPoint = myEndPoint
        myStartPoint.Y = myEndPoint.Y + (sunpou_siro3 / 0.254F)

        Naru = myStartPoint.X + (myJyohekiData.盛高 * myJyohekiData.盛Ｎ * スケール)
        Do
            '補正
            e.Graphics.DrawLine(myPen2, myStartPoint, myEndPoint)
            myStartPoint.X = myStartPoint.X + FUKE
            ' Each step rises FUKE·tanβ (tanβ = 1/盛Ｎ), so the arrows follow the slope.
            myStartPoint.Y = myStartPoint.Y - FUKE * Math.Tan(β)
            myEndPoint.X = myStartPoint.X
            myEndPoint.Y = myStartPoint.Y - (sunpou_siro3 / 0.254F)
        Loop While myStartPoint.X <= Naru
        myPen2.StartCap = Drawing2D.LineCap.NoAnchor
        ' b4 
        myStartPoint.X = e.PageSettings.Margins.Left + 39.37008F + (myJyohekiData.壁高 * myJyohekiData.前Ｎ + myJyohekiData.天幅 + myJyohekiData.平坦) * スケール
        ' Tie line parallel to the slope, 3 mm above it.
        myStartPoint.Y = e.MarginBounds.Height - 354.3307F - myJyohekiData.壁高 * スケール - sunpou_siro3 / 0.254F
        myEndPoint.X = myStartPoint.X + myJyohekiData.盛高 * myJyohekiData.盛Ｎ * スケール
        myEndPoint.Y = myStartPoint.Y - myJyohekiData.盛高 * スケール
        e.Graphics.DrawLine(myPen2, myStartPoint, myEndPoint)
        JF_Str.X = myStartPoint.X + JFΔw2 / 2
        ' Placed at half the slope height; Far alignment makes the text end at this point.
        JF_Str.Y = myStartPoint.Y - (myStartPoint.Y - myEndPoint.Y) / 2
        sf.Alignment = StringAlignment.Far
        e.Graphics.DrawString("ｑ", fnt2, Brushes.Black, JF_Str, sf)


        '荷重ｑ(盛土上部）表示__________________________________________________________________________________
        myPen2.CustomStartCap = New Drawing2D.AdjustableArrowCap(7, 7, True)
        ' Counter for the fixed-count loop below; only its range matters.
        Dim HUKE As Short
        ' 補正
        myStartPoint.X = e.PageSettings.Margins.Left + 39.37008F + (myJyohekiData.壁高 * myJyohekiData.前Ｎ + myJyohekiData.天幅 + myJyohekiData.平坦 + myJyohekiData.盛高 * myJyohekiData.盛Ｎ) * スケール
        myStartPoint.Y = e.MarginBounds.Height - 354.3307F - (myJyohekiData.壁高 + myJyohekiData.盛高) * スケール
        myEndPoint.X = myStartPoint.X
        myEndPoint.Y = myStartPoint.Y - sunpou_siro3 / 0.254F

        ' Eleven arrows, 0 to 10, spaced 20 units apart, cover 200 units, exactly the 2 m top of
        ' the fill.
        For HUKE = 0 To 10

            e.Graphics.DrawLine(myPen2, myStartPoint, myEndPoint)
            myStartPoint.X = myStartPoint.X + FUKE
            myEndPoint.X = myStartPoint.X
        Next
        myPen2.StartCap = Drawing2D.LineCap.NoAnchor
        ' b4 ※ コーディング上シングルクォーテーションが使えないので
        ' b4はb1dash、thを表している
        ' (b1dash:見づらい為縮小) ペン幅の変更せず
        ' b1→b4
        myStartPoint.X = e.PageSettings.Margins.Left + 39.37008F + (myJyohekiData.壁高 * myJyohekiData.前Ｎ + myJyohekiData.天幅 + myJyohekiData.平坦 + myJyohekiData.盛高 * myJyohekiData.盛Ｎ) * スケール
        myStartPoint.Y = myEndPoint.Y
        ' After the loop X is one step past the last arrow, so subtracting FUKE ends the tie line
        ' at KF_Str.X.
        myEndPoint.X = myEndPoint.X - FUKE

        e.Graphics.DrawLine(myPen2, myStartPoint, myEndPoint)
        JF_Str.X = myStartPoint.X + JFΔw3 / 2
        JF_Str.Y = myStartPoint.Y
        sf.Alignment = StringAlignment.Center
        e.Graphics.DrawString("ｑ", fnt2, Brushes.Black, JF_Str, sf)

        ' b6 ※ コーディング上シングルクォーテーションが使えないので
        ' b6はb2dash、thを表している
        ' (b1dash:見づらい為縮小) ペン幅の変更せず

        '荷重q表示_______________________________________
        myStartPoint.X = e.PageSettings.Margins.Left + 39.37008F + myJyohekiData.底幅 * スケール
        myStartPoint.Y = e.MarginBounds.Height - 354.3307F
        e.Graphics.TranslateTransform(myStartPoint.X, myStartPoint.Y)   '点(0,0)をmyStartPointの値にずらす
        ' Rotates by −t about the heel: local +x runs up the slip plane and local +y points to the
        ' side below it.
        e.Graphics.RotateTransform(-t * (180 / pi))

        myPen3.StartCap = Drawing2D.LineCap.NoAnchor
        myPen3.EndCap = Drawing2D.LineCap.NoAnchor

        myStartPoint.X = 0
        myStartPoint.Y = 0
        ' Extension line from 3 mm to 23 mm off the plane, at its start.
        myStartPoint.Y = myStartPoint.Y + (sunpou_siro3 / 0.254F)
        myEndPoint.X = myStartPoint.X
        myEndPoint.Y = myStartPoint.Y + sunpou_siro10 * 2 / 0.254F
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)
        Dim JFL As Single
        ' Length of the slip plane up to the dashed level = height / sin t; sin 55° ≈ 0.819, so
        ' about 1.22 × height.
        JFL = (myJyohekiData.盛高 + myJyohekiData.壁高 - m) / Math.Sin(t)
        myStartPoint.X = JFL * スケール
        myEndPoint.X = myStartPoint.X
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)
        myPen3.CustomStartCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        myPen3.CustomEndCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        myStartPoint.X = 0
        myStartPoint.Y = myEndPoint.Y
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)
        'L表示
        JF_Str.X = myStartPoint.X + (JFL / 2) * スケール
        JF_Str.Y = myEndPoint.Y
        e.Graphics.DrawString("Ｌ", fnt2, Brushes.Black, JF_Str, sf)

        myPen2.CustomEndCap = New Drawing2D.AdjustableArrowCap(7, 7, True)
        ' cL arrow at two thirds of L, 3 mm off the plane, 15 mm long, with a filled head at its
        ' end.
        myStartPoint.X = myStartPoint.X + (JFL * 2 / 3) * スケール
        myStartPoint.Y = sunpou_siro3 / 0.254F
        myEndPoint.X = myStartPoint.X + 59.055115F
        myEndPoint.Y = myStartPoint.Y
        e.Graphics.DrawLine(myPen2, myStartPoint, myEndPoint)
        myPen2.EndCap = Drawing2D.LineCap.NoAnchor
        ' cL表示
        JF_Str.X = myStartPoint.X + 29.527557F
        JF_Str.Y = myStartPoint.Y
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString("ｃ・Ｌ", fnt2, Brushes.Black, JF_Str, sf)

        ' Normal to the plane at its midpoint, 10 mm long.
        myStartPoint.X = (JFL / 2) * スケール
        myStartPoint.Y = 0
        myEndPoint.X = (JFL / 2) * スケール
        myEndPoint.Y = sunpou_siro10 / 0.254F
        e.Graphics.DrawLine(myPen2, myStartPoint, myEndPoint)

        ' Right-angle mark, 8 units (≈2 mm) on each side, beside the normal.
        myStartPoint.X = myStartPoint.X + 7.8740153F
        myEndPoint.X = myStartPoint.X
        myEndPoint.Y = myStartPoint.Y + 7.8740153F
        e.Graphics.DrawLine(myPen2, myStartPoint, myEndPoint)

        myStartPoint.X = (JFL / 2) * スケール
        myStartPoint.Y = myEndPoint.Y
        e.Graphics.DrawLine(myPen2, myStartPoint, myEndPoint)

        ' Larger arrowhead on the plane for R.
        myPen3.CustomStartCap = New Drawing2D.AdjustableArrowCap(10, 10, False)
        myPen3.EndCap = Drawing2D.LineCap.NoAnchor
        myStartPoint.X = (JFL / 2) * スケール
        myStartPoint.Y = 0
        ' Tilted φ from the normal: dx = −10 mm·tanφ; φ = 30° gives about −22.7 units.
        myEndPoint.X = myStartPoint.X - (sunpou_siro10 * Math.Tan(φ) / 0.254F)
        myEndPoint.Y = (sunpou_siro10 / 0.254F)
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)
        myPen3.CustomStartCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        myPen3.CustomEndCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        arcPoint.Width = (sunpou_siro10 * 2 / 0.254F)
        arcPoint.Height = (sunpou_siro10 * 2 / 0.254F)
        arcPoint.X = myStartPoint.X - arcPoint.Width / 2
        arcPoint.Y = myStartPoint.Y - arcPoint.Width / 2
        ' Arc 20 mm across, starting at 90° (the normal) and sweeping φ toward the R line.
        e.Graphics.DrawArc(myPen3, arcPoint, 90, φ * (180 / pi))

        ' φ表示
        JF_Str.X = (JFL / 2) * スケール - (sunpou_siro10 * Math.Tan(φ) / 0.254F) / 2
        ' Label origin midway between the end of the normal and the end of R.
        JF_Str.Y = sunpou_siro10 / 0.254F
        e.Graphics.TranslateTransform(JF_Str.X, JF_Str.Y)   '点(0,0)をJF_Strの値にずらす
        ' Transforms are prepended, so this +t rotation cancels the earlier −t and the φ and R
        ' text is upright.
        e.Graphics.RotateTransform(t * (180 / pi))

        JF_Str.X = 0
        JF_Str.Y = 0
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Near
        e.Graphics.DrawString("φ", fnt2, Brushes.Black, JF_Str, sf)

        ' R表示
        JF_Str.X = -(sunpou_siro10 * Math.Tan(φ)) / 0.254F / 2
        sf.Alignment = StringAlignment.Far
        ' Ｒ is a further ≈11.4 units left, right-aligned so it ends there.
        e.Graphics.DrawString("Ｒ", fnt2, Brushes.Black, JF_Str, sf)
        ' Clears both rotations before the absolute Z coordinates.
        e.Graphics.ResetTransform()

        myPen3.StartCap = Drawing2D.LineCap.NoAnchor
        myPen3.EndCap = Drawing2D.LineCap.NoAnchor

        ' Z 表示
        myStartPoint.X = KF_Str.X + sunpou_siro3 / 0.254F
        ' Z dimension: extension lines start 3 mm right of KF_Str and are 10 mm long.
        myStartPoint.Y = KF_Str.Y
        myEndPoint.X = myStartPoint.X + sunpou_siro10 / 0.254F
        myEndPoint.Y = KF_Str.Y
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)

        ' Second extension line m below the fill top, at the dashed level; m = 0.5 gives 50 units.
        myStartPoint.Y = KF_Str.Y + m * スケール   '根入
        myEndPoint.Y = myStartPoint.Y
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)
        myPen3.CustomStartCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        myPen3.CustomEndCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
        myStartPoint.X = myEndPoint.X
        myStartPoint.Y = KF_Str.Y
        ' Vertical dimension line between the two extension lines.
        e.Graphics.DrawLine(myPen3, myStartPoint, myEndPoint)
        e.Graphics.TranslateTransform(myEndPoint.X, myEndPoint.Y)   '点(0,0)をmyEndPointの値にずらす
        ' Rotating 270° turns local +x upward, so the text reads vertically.
        e.Graphics.RotateTransform(270)
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far
        ' Halfway up the dimension: 0.5 × 100 / 2 = 25 units.
        JF_Str.X = m * スケール / 2
        JF_Str.Y = 0
        e.Graphics.DrawString("Ｚ", fnt2, Brushes.Black, JF_Str, sf)
        e.Graphics.ResetTransform()

        '土圧及び自重図の解説
        myStartPoint.X = e.PageSettings.Margins.Left + 39.37008F + myJyohekiData.底幅 * スケール + 39.37008F
        ' Since 314.96063 + 78.74016 = 354.3307 + 39.37008, this starts 10 mm above the wall's
        ' mid-height, 10 mm right of the 底幅 point, and the arrow points 15 mm down.
        myStartPoint.Y = e.MarginBounds.Height - 314.96063F - (myJyohekiData.壁高 * スケール) / 2 - 78.74016F
        myEndPoint.X = myStartPoint.X
        myEndPoint.Y = myStartPoint.Y + 59.055115F
        ' This end cap stays set, so the horizontal W·κh arrow drawn next also gets a head.
        myPen2.CustomEndCap = New Drawing2D.AdjustableArrowCap(7, 7, True)
        e.Graphics.DrawLine(myPen2, myStartPoint, myEndPoint)

        ' W ' 縮小
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Near
        JF_Str.X = e.PageSettings.Margins.Left + 39.37008F + myJyohekiData.底幅 * スケール + 19.68504F
        ' Ｗ sits at the wall's mid-height, 5 mm right of the 底幅 point.
        JF_Str.Y = e.MarginBounds.Height - 314.96063F - (myJyohekiData.壁高 * スケール) / 2 - 39.37008F
        e.Graphics.DrawString("Ｗ", fnt2, Brushes.Black, JF_Str, sf)

        ' Wh
        myEndPoint.X = myStartPoint.X - 59.055115F
        ' Horizontal arrow 15 mm to the left, with its head at the left end.
        myEndPoint.Y = myStartPoint.Y
        e.Graphics.DrawLine(myPen2, myStartPoint, myEndPoint)
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far
        JF_Str.X = myEndPoint.X + (myStartPoint.X - myEndPoint.X) / 2
        JF_Str.Y = myEndPoint.Y
        e.Graphics.DrawString("Ｗ・κh", fnt2, Brushes.Black, JF_Str, sf)

        ' Wc 
        myStartPoint.X = e.PageSettings.Margins.Left + 39.37008F + myJyohekiData.底幅 * スケール / 2
        ' Only 底幅·スケール is halved; 275.59055 + 78.74016 = 354.3307, so Y is the wall's mid-height.
        ' The arrow is 12 mm long.
        myStartPoint.Y = e.MarginBounds.Height - 275.59055F - (myJyohekiData.壁高 * スケール) / 2 - 78.74016F
        myEndPoint.X = myStartPoint.X
        myEndPoint.Y = myStartPoint.Y + 47.244095F
        myPen2.CustomEndCap = New Drawing2D.AdjustableArrowCap(7, 7, True)
        e.Graphics.DrawLine(myPen2, myStartPoint, myEndPoint)

        ' Wc 上部表示
        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Far
        JF_Str.X = e.PageSettings.Margins.Left + 39.37008F + myJyohekiData.底幅 * スケール / 2
        JF_Str.Y = myEndPoint.Y
        ' Far/Far alignment puts the text to the left of and above the arrow tip.
        e.Graphics.DrawString("Ｗc", fnt2, Brushes.Black, JF_Str, sf)

        ' Wch
        myEndPoint.X = myStartPoint.X - 47.244095F
        ' Horizontal arrow 12 mm to the left; the end cap still draws the head.
        myEndPoint.Y = myStartPoint.Y
        e.Graphics.DrawLine(myPen2, myStartPoint, myEndPoint)

        ' Wch 上部表示
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far
        ' The label is centred on the arrow's right end, not on its midpoint.
        JF_Str.X = e.PageSettings.Margins.Left + 39.37008F + myJyohekiData.底幅 * スケール / 2
        JF_Str.Y = myEndPoint.Y
        e.Graphics.DrawString("Ｗc・κh", fnt2, Brushes.Black, JF_Str, sf)

        'メモリを開放
        myPen2.Dispose()
        ' Releases the pens, fonts and StringFormat made here; Brushes.Black is a stock brush and
        ' is not disposed.
        myPen.Dispose()
        myPen3.Dispose()

        fnt5.Dispose()
        fnt2.Dispose()
        sf.Dispose()


    End Sub

End Module
