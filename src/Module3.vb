''' <summary>
''' Draws a scaled cross-section of a retaining wall with its backfill embankment, dimension lines,
''' slope ratios and surcharge-load arrows onto a new bitmap, which becomes the image of Form1's
''' picture box. 図形描画 reads every size from 計算条件.擁壁形状 and the loads from 計算条件.上載荷重, and it fits one
''' pixels-per-unit scale to the box. It then moves point pairs A and B along the outline while C
''' places each label. When NewFlg is set, it only installs a blank white bitmap and clears the flag
''' through ByRef, so the figure appears on the next call. The drawing path also stores the right
''' end of the top line in the public 図形右端座標.
''' </summary>
Module Module3
    ''' <summary>
    ''' Set to the X pixel where the closing top line ends, with or without the embankment.
    ''' </summary>
    Public 図形右端座標 As Integer

    '---------------------------------------------------------------------------------------
    '図形描画
    '---------------------------------------------------------------------------------------
    Public Function 図形描画(ByRef 計算条件 As Class1.計算条件, ByRef MyGraphics As Graphics, ByRef NewFlg As Boolean) As Boolean

        Dim KeyPen As Pen = New Pen(Brushes.Black, 2) '図形線の指定
        Dim 寸法線Pen As Pen = New Pen(Brushes.Black, 1) '寸法線の指定
        Dim MyFont As New Font("ＭＳ　ゴシック", 11) '文字の指定        
        Dim StrFmt As New StringFormat() '文字列の書式を指定
        ' A, B and C are Integer Points, so each Single coordinate assigned to them is rounded to
        ' a whole pixel.
        Dim A As Point = Nothing '開始座標
        Dim B As Point = Nothing '終了座標
        Dim C As Point = Nothing '指定座標
        Dim Height, Width As Single 'ピクチャボックス描画エリア
        Dim Scale As Single '縮尺

        Dim RectX As Single = 100 '最初の図形左からｘ座標開始位置
        Dim RectY As Single = 100 '最初の図形下からｙ座標開始位置

        Dim MarginX As Single = 100 'ピクチャボックスの右端からｘ座標終了位置
        ' The base line is placed at Height - MarginY, so this value is the gap under the figure.
        ' RectY enters only the scale formula, and the two together reserve 200 px of the box
        ' height.
        Dim MarginY As Single = 100 'ピクチャボックスの上端からｙ座標終了位置

        Dim Rect As Single '計算諸条件から横幅と高さから配置可能を求める
        Dim RectH As Single '高さ
        ' ST is the embankment slope angle from horizontal, atan(1/盛Ｎ), so tan(ST) = 1/盛Ｎ; for
        ' example, 盛Ｎ 1.5 gives 33.69°. It is computed before the NewFlg test and used only by the
        ' qⅡ arrows and the offset of the 1:盛Ｎ label.
        Dim ST As Single
        ' sv also spaces the surcharge arrows 20 px apart and sets their length to sv / 2 = 10 px.
        ' Together with h, it places each arrowed dimension line sv + h = 70 px from the edge it
        ' measures.
        Dim sv As Single = 20 '寸法線と図形間
        Dim h As Single = 50 '寸法線と測定の離れ
        Dim RotateAngle As Single '回転角度

        Dim MyPI As Single = Math.PI

        '土圧の計算上使用する角度を求める
        ST = Math.Atan(1 / 計算条件.擁壁形状.盛Ｎ)

        'キャプチャー初期設定
        MyGraphics = Form1.図形描画PictBox.CreateGraphics '描画先を作成
        MyGraphics.Dispose() ' Both paths below draw on a new bitmap instead.

        Dim DataRange As String
        ' With NewFlg True, nothing is drawn but a white bitmap. Because NewFlg is ByRef, the
        ' caller's flag is False afterwards and its next call takes the drawing branch.
        If NewFlg = True Then
            With Form1.図形描画PictBox
                .Image = New Bitmap(.Width, .Height) '新しい描画先を設定
                MyGraphics = Graphics.FromImage(.Image) 'PictureBox1に描画
            End With
            MyGraphics.Clear(Color.White) '図形を白で塗りつぶす

            KeyPen.Dispose()
            寸法線Pen.Dispose()
            MyFont.Dispose()
            StrFmt.Dispose()
            ' The Graphics handed back through ByRef MyGraphics is disposed here, so callers
            ' cannot draw with it. The bitmap remains the picture box image.
            MyGraphics.Dispose() '位置指定終了
            NewFlg = False

        Else
            With Form1.図形描画PictBox
                ' Each drawing call replaces the image with a new bitmap sized to the box's
                ' current Width and Height, so the figure is redrawn from scratch and follows
                ' resizing.
                .Image = New Bitmap(.Width, .Height) '新しい描画先を設定
                MyGraphics = Graphics.FromImage(.Image) 'PictureBox1に描画
            End With
            MyGraphics.Clear(Color.White) '図形を白で塗りつぶす

            '------------------------------------
            '縮尺調整
            '------------------------------------
            '天端幅Ｗ＝h1×h2＋b1＋Bs＋Hs×h3
            Rect = 計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ + 計算条件.擁壁形状.天幅 + 計算条件.擁壁形状.平坦 + 計算条件.擁壁形状.盛高 * 計算条件.擁壁形状.盛Ｎ '天端幅と底幅で大きい方を縮尺とする
            ' The scale is fitted to the wider of the overall top width and the base width.
            ' Example: 壁高 3, 前Ｎ 0.3, 天幅 0.5, 平坦 1, 盛高 2, 盛Ｎ 1.5 gives 0.9 + 0.5 + 1 + 3 = 5.4,
            ' which is used when 底幅 is smaller.
            If Rect < 計算条件.擁壁形状.底幅 Then Rect = 計算条件.擁壁形状.底幅

            '高さ＝Hsupe＋Ｈt
            RectH = 計算条件.擁壁形状.盛高 + 計算条件.擁壁形状.壁高 '幅と高さを比較

            '縮尺①
            If Rect < RectH Then
                ' Height governs when the shape is taller than it is wide. Example: Rect 2, RectH
                ' 5 and a 400 px high box give (400 - 200) / 5 = 40 px per unit.
                Scale = (Form1.図形描画PictBox.Height - MarginY - RectY) / RectH
            Else
                ' The width-based scale leaves RectX on the left and MarginX on the right. The
                ' test that follows then checks the height against this scale.
                Scale = (Form1.図形描画PictBox.Width - MarginX - RectX) / Rect
                If (Form1.図形描画PictBox.Height - MarginY - RectY) <= (計算条件.擁壁形状.盛高 + 計算条件.擁壁形状.壁高) * Scale Then
                    ' This shrinks the width-based scale so the full height fits. It works out to
                    ' usable height / (盛高 + 壁高). Example: a 600 x 400 box with Rect 5.4 and height
                    ' 5 first gives 400 / 5.4 = 74.07, but 5 x 74.07 exceeds 200, so Scale becomes
                    ' 200 / 5 = 40.
                    Scale = Scale * (Form1.図形描画PictBox.Height - MarginY - RectY) / ((計算条件.擁壁形状.盛高 + 計算条件.擁壁形状.壁高) * Scale)
                End If
            End If

            '図形、文字列のスムージング設定　モード、テキストを滑らかにする
            MyGraphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            MyGraphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

            ' Width and Height are the box size in pixels and anchor every coordinate: the base
            ' sits at Height - MarginY, and the right-hand lines end relative to Width - MarginX.
            Width = Form1.図形描画PictBox.Width '幅を取得
            Height = Form1.図形描画PictBox.Height '高さを取得

            '-----------------------------
            '壁体を書く-前勾配-天端幅-背勾配
            '======================================
            '①
            A.X = RectX
            ' Screen Y grows downward, so the toe is at (RectX, Height - MarginY) and every rise
            ' is subtracted from Y.
            A.Y = Height - MarginY
            B.X = A.X + 計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ * Scale
            ' The front face rises 壁高 over a run of 壁高 × 前Ｎ. For example, 壁高 3, 前Ｎ 0.3 and Scale
            ' 40 go from (100, 300) to (136, 180) in a 400 px high box.
            B.Y = A.Y - 計算条件.擁壁形状.壁高 * Scale
            MyGraphics.DrawLine(KeyPen, A, B)
            ' A = B chains the segments, so each one starts where the last ended. The top-width
            ' segment keeps B.Y and is therefore horizontal.
            A = B

            '②
            B.X = A.X + 計算条件.擁壁形状.天幅 * Scale
            MyGraphics.DrawLine(KeyPen, A, B)
            A = B

            '③
            B.X = A.X + 計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.背Ｎ * Scale
            ' The back face descends over a run of 壁高 × 背Ｎ to the base level, leaving B at the
            ' heel; the base line reuses B as its end point.
            B.Y = Height - MarginY
            MyGraphics.DrawLine(KeyPen, A, B)

            '④
            A.X = RectX
            A.Y = Height - MarginY
            ' The base closes at the foot of the back slope. The base dimension below uses 底幅
            ' directly, so the two only meet when 底幅 = 壁高×前Ｎ + 天幅 + 壁高×背Ｎ.
            MyGraphics.DrawLine(KeyPen, A, B)

            '-----------------------------
            '盛土-平坦-盛土勾配線
            '======================================
            If (計算条件.擁壁形状.盛高 > 0) And (計算条件.擁壁形状.盛Ｎ > 0) Then
                '①
                A.X = RectX + (計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ + 計算条件.擁壁形状.天幅) * Scale
                ' The embankment is drawn only when both 盛高 and 盛Ｎ are positive. It starts at the
                ' top of the back face, runs 平坦 level, then climbs 盛高 over a run of 盛高 × 盛Ｎ.
                A.Y = Height - MarginY - 計算条件.擁壁形状.壁高 * Scale
                B.X = A.X + 計算条件.擁壁形状.平坦 * Scale
                B.Y = A.Y
                MyGraphics.DrawLine(KeyPen, A, B)
                A = B

                '②
                B.X = A.X + 計算条件.擁壁形状.盛高 * 計算条件.擁壁形状.盛Ｎ * Scale
                B.Y = A.Y - 計算条件.擁壁形状.盛高 * Scale
                MyGraphics.DrawLine(KeyPen, A, B)
                A = B

                '③
                B.X = A.X + (Width - MarginX - A.X) / 2
                ' The closing top line is level because A = B kept Y, and it ends halfway from A.X
                ' to Width - MarginX. For example, A.X 400 in a 600 px box gives 400 + (500 - 400)
                ' / 2 = 450.
                MyGraphics.DrawLine(KeyPen, A, B)
                図形右端座標 = B.X

            Else
                ' Without an embankment, the ground line continues level from the top of the back
                ' face and ends by the same halfway rule.
                A.X = RectX + (計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ + 計算条件.擁壁形状.天幅) * Scale
                A.Y = Height - MarginY - 計算条件.擁壁形状.壁高 * Scale
                B.X = A.X + (Width - MarginX - A.X) / 2
                B.Y = A.Y
                MyGraphics.DrawLine(KeyPen, A, B)
                図形右端座標 = B.X
            End If

            '-----------------------------
            '寸法補助線書く
            '------------------------------------
            '底幅ｔｔｔ
            寸法線Pen.StartCap = Drawing2D.LineCap.NoAnchor
            寸法線Pen.EndCap = Drawing2D.LineCap.NoAnchor
            ' Plain caps are set before the extension lines and arrow caps only afterwards, so
            ' only the dimension line between them carries arrowheads. Each dimension block below
            ' repeats this order.
            A.X = RectX
            A.Y = Height - MarginY + sv
            B.X = A.X
            B.Y = A.Y + h
            ' The extension lines start sv below the base and run h further down. The second one
            ' reuses the same A.Y and B.Y, and only X changes.
            MyGraphics.DrawLine(寸法線Pen, A, B)

            A.X = RectX + 計算条件.擁壁形状.底幅 * Scale
            B.X = A.X
            MyGraphics.DrawLine(寸法線Pen, A, B)

            寸法線Pen.CustomStartCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
            寸法線Pen.CustomEndCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
            A.X = RectX
            A.Y = B.Y
            ' The dimension line joins the lower ends of the extension lines, sv + h = 70 px under
            ' the base.
            MyGraphics.DrawLine(寸法線Pen, A, B)

            C.X = RectX + 計算条件.擁壁形状.底幅 * Scale / 2
            ' With LineAlignment Near, the label's top edge is h below the base, which is sv above
            ' the dimension line. A line of this 11 pt font therefore sits just above the arrow.
            C.Y = Height - MarginY + h

            StrFmt.Alignment = StringAlignment.Center '文字を真ん中に指定
            StrFmt.LineAlignment = StringAlignment.Near '文字を下に詰める

            MyGraphics.DrawString(Format(計算条件.擁壁形状.底幅, "#,##0.000"), MyFont, Brushes.Black, C, StrFmt)

            '-----------------------------
            '寸法補助線書く
            '------------------------------------
            '天端幅ｗ
            寸法線Pen.StartCap = Drawing2D.LineCap.NoAnchor
            寸法線Pen.EndCap = Drawing2D.LineCap.NoAnchor
            A.X = RectX + 計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ * Scale
            ' The top-width extension lines rise from sv above the wall top. The one at the end of
            ' 天幅 also serves as the start of the flat dimension when 平坦 is drawn later.
            A.Y = Height - MarginY - 計算条件.擁壁形状.壁高 * Scale - sv
            B.X = A.X
            B.Y = A.Y - h
            MyGraphics.DrawLine(寸法線Pen, A, B)

            A.X = A.X + 計算条件.擁壁形状.天幅 * Scale
            B.X = A.X
            MyGraphics.DrawLine(寸法線Pen, A, B)

            寸法線Pen.CustomStartCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
            寸法線Pen.CustomEndCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
            A.X = RectX + 計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ * Scale
            A.Y = B.Y
            MyGraphics.DrawLine(寸法線Pen, A, B)

            ' C is the midpoint of the top width on its dimension line; with LineAlignment Far,
            ' the text's bottom rests on that line.
            C.X = A.X + 計算条件.擁壁形状.天幅 * Scale / 2
            C.Y = A.Y
            ' StrFmt is shared. This Far setting is still in effect for the rotated 壁高 label and
            ' the following slope labels.
            StrFmt.LineAlignment = StringAlignment.Far '文字を上に詰める
            MyGraphics.DrawString(Format(計算条件.擁壁形状.天幅, "#,##0.000"), MyFont, Brushes.Black, C, StrFmt)

            '-----------------------------
            '寸法補助線書く
            '------------------------------------
            '壁高Ｈp
            寸法線Pen.StartCap = Drawing2D.LineCap.NoAnchor
            寸法線Pen.EndCap = Drawing2D.LineCap.NoAnchor
            A.X = RectX - sv
            ' The horizontal extension lines run left from RectX - sv to RectX - sv - h, which is
            ' from x 80 to x 30 with the default margins.
            A.Y = Height - MarginY
            B.X = A.X - h
            B.Y = A.Y
            MyGraphics.DrawLine(寸法線Pen, A, B)

            A.Y = A.Y - 計算条件.擁壁形状.壁高 * Scale
            B.Y = A.Y
            MyGraphics.DrawLine(寸法線Pen, A, B)

            寸法線Pen.CustomStartCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
            寸法線Pen.CustomEndCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
            ' The vertical dimension line stands at x = RectX - sv - h = 30. The 盛高 dimension
            ' later continues upward on the same x.
            A.X = RectX - sv - h
            B.X = A.X
            A.Y = Height - MarginY
            B.Y = A.Y - 計算条件.擁壁形状.壁高 * Scale
            MyGraphics.DrawLine(寸法線Pen, A, B)

            '回転で文字列を描く
            A.X = RectX
            A.Y = Height - MarginY

            ' A（始点座標）を原点にする
            MyGraphics.TranslateTransform(A.X, A.Y)
            ' 90度回転する
            MyGraphics.RotateTransform(270)
            ' After the 270° rotation, local +X points up the screen and local −Y points left. C
            ' therefore sits halfway up the wall on the dimension line at local Y −70, and the Far
            ' alignment still in force puts the text on its left.
            C.X = 計算条件.擁壁形状.壁高 * Scale / 2  '開始座標
            C.Y = -sv - h
            MyGraphics.DrawString(Format(計算条件.擁壁形状.壁高, "#,##0.000"), MyFont, Brushes.Black, C, StrFmt)
            ' 描画方向の回転を元に戻す
            MyGraphics.ResetTransform()

            '-----------------------------
            '寸法補助線書く
            '------------------------------------
            '勾配線1：θ
            A.X = RectX
            A.Y = Height - MarginY
            ' The label is placed in a frame turned onto the front face, so local X measures
            ' distance along the face from the toe.
            MyGraphics.TranslateTransform(A.X, A.Y)

            ' 計算条件.擁壁形状.前Ｎがπ/2のとき回転角度を求める
            If 計算条件.擁壁形状.前Ｎ <> 0 Then
                '天端幅から回転角度を求める
                RotateAngle = (2 * MyPI - Math.Atan(1 / 計算条件.擁壁形状.前Ｎ)) * (180.0! / MyPI)
            Else
                ' 面場線の角度を求める
                RotateAngle = (MyPI + MyPI / 2) * (180.0! / MyPI)
            End If

            ' RotateAngle is the clockwise screen angle of the face from toe to top, 360° −
            ' atan(1/前Ｎ); for example, 前Ｎ 0.3 gives 360 − 73.30 = 286.70°. A vertical face (前Ｎ 0)
            ' takes 270° directly instead of dividing by zero.
            MyGraphics.RotateTransform(RotateAngle)
            ' This is half the slope length, 壁高 × √(1 + N²). A 3 m wall at 0.3 gives 3.13 m, so
            ' the label sits at 1.57 m.
            C.X = 計算条件.擁壁形状.壁高 * Math.Sqrt(1 + Math.Pow(計算条件.擁壁形状.前Ｎ, 2)) * Scale / 2
            ' With C.Y 0 and Far alignment, the ratio text lies on the outer side of the face,
            ' centred at mid-length.
            C.Y = 0
            MyGraphics.DrawString("1:" + Format(計算条件.擁壁形状.前Ｎ, "0.000"), MyFont, Brushes.Black, C, StrFmt)
            MyGraphics.ResetTransform()

            '勾配線2：θ-90
            A.X = RectX + (計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ + 計算条件.擁壁形状.天幅) * Scale
            ' The back-face label is anchored at the top of the back face, and its local X points
            ' down the face.
            A.Y = Height - MarginY - 計算条件.擁壁形状.壁高 * Scale
            MyGraphics.TranslateTransform(A.X, A.Y)

            ' 計算条件.擁壁形状.背Ｎがπ/2のとき回転角度を求める
            If 計算条件.擁壁形状.背Ｎ <> 0 Then
                ' The angle is 90° − atan(背Ｎ); for example, 背Ｎ 0.2 gives 78.69°. At 背Ｎ 0 the
                ' formula also gives 90°, the value the other branch sets. Local −Y then points to
                ' the backfill side, where Far alignment puts the text.
                RotateAngle = (MyPI / 2 - Math.Atan(計算条件.擁壁形状.背Ｎ / 1)) * (180.0! / MyPI)
            Else
                ' 面場線の角度を求める
                RotateAngle = (MyPI / 2) * (180.0! / MyPI)
            End If

            MyGraphics.RotateTransform(RotateAngle)
            C.X = 計算条件.擁壁形状.壁高 * Math.Sqrt(1 + Math.Pow(計算条件.擁壁形状.背Ｎ, 2)) * Scale / 2
            C.Y = 0
            MyGraphics.DrawString("1:" + Format(計算条件.擁壁形状.背Ｎ, "0.000"), MyFont, Brushes.Black, C, StrFmt)
            MyGraphics.ResetTransform()
            '-----------------------------
            '盛土補助線書く
            '------------------------------------

            If 計算条件.擁壁形状.盛高 = 0 Or 計算条件.擁壁形状.盛Ｎ = 0 Then

            Else
                寸法線Pen.StartCap = Drawing2D.LineCap.NoAnchor
                寸法線Pen.EndCap = Drawing2D.LineCap.NoAnchor

                '-----------------------------
                '平坦書く
                '----------------------------------
                If 計算条件.擁壁形状.平坦 > 0 Then '平坦長さがある場合
                    '寸法線①
                    A.X = RectX + (計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ + 計算条件.擁壁形状.天幅 + 計算条件.擁壁形状.平坦) * Scale
                    ' Only the far extension line of 平坦 is drawn, because the near one is the
                    ' top-width extension already at this X.
                    A.Y = Height - MarginY - 計算条件.擁壁形状.壁高 * Scale - sv
                    B.X = A.X
                    B.Y = A.Y - h
                    MyGraphics.DrawLine(寸法線Pen, A, B)

                    '寸法線②
                    寸法線Pen.CustomStartCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
                    寸法線Pen.CustomEndCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
                    ' The flat dimension line shares the top-width line's Y, so the two form one
                    ' chain.
                    A.X = RectX + (計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ + 計算条件.擁壁形状.天幅) * Scale
                    A.Y = B.Y
                    MyGraphics.DrawLine(寸法線Pen, A, B)
                    寸法線Pen.StartCap = Drawing2D.LineCap.NoAnchor
                    寸法線Pen.EndCap = Drawing2D.LineCap.NoAnchor

                    '文字列
                    C.X = A.X + 計算条件.擁壁形状.平坦 * Scale / 2
                    ' The fit test estimates text width as the character count × the font size in
                    ' points. Example: 平坦 1 formats as "1.000", and 5 × 11 = 55, so at Scale 40
                    ' (40 px) it does not fit and the label is lifted one font height.
                    If Format(計算条件.擁壁形状.平坦, "0.000").Length * MyFont.Size < 計算条件.擁壁形状.平坦 * Scale Then
                        C.Y = B.Y
                    Else
                        C.Y = B.Y - MyFont.Height
                    End If
                    MyGraphics.DrawString(Format(計算条件.擁壁形状.平坦, "0.000"), MyFont, Brushes.Black, C, StrFmt)
                End If

                '-----------------------------
                '盛土高さを書く
                '------------------------------------
                A.X = RectX - sv
                ' The embankment-height extension lines sit at the wall-top level and at 盛高 above
                ' it, left of the wall like the 壁高 ones.
                A.Y = Height - MarginY - 計算条件.擁壁形状.壁高 * Scale
                B.X = A.X - h
                B.Y = A.Y
                MyGraphics.DrawLine(寸法線Pen, A, B)

                A.Y = A.Y - 計算条件.擁壁形状.盛高 * Scale
                B.Y = A.Y
                MyGraphics.DrawLine(寸法線Pen, A, B)

                寸法線Pen.CustomStartCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
                寸法線Pen.CustomEndCap = New Drawing2D.AdjustableArrowCap(5, 5, False)
                ' This arrow stacks on the 壁高 dimension at x 30, from the wall top up to the
                ' embankment top; B.Y is kept from the upper extension line.
                A.X = RectX - sv - h
                B.X = A.X
                A.Y = Height - MarginY - 計算条件.擁壁形状.壁高 * Scale
                MyGraphics.DrawLine(寸法線Pen, A, B)

                '回転で文字列を書く
                A.X = RectX
                A.Y = Height - MarginY - 計算条件.擁壁形状.壁高 * Scale

                寸法線Pen.StartCap = Drawing2D.LineCap.NoAnchor
                寸法線Pen.EndCap = Drawing2D.LineCap.NoAnchor

                ' A（始点座標）を原点にする
                MyGraphics.TranslateTransform(A.X, A.Y)
                ' 90度回転する
                MyGraphics.RotateTransform(270)
                ' This uses the same rotated frame as the 壁高 label, with its origin moved to the
                ' wall-top level, so the text centres on the embankment height.
                C.X = 計算条件.擁壁形状.盛高 * Scale / 2  '開始座標
                C.Y = -sv - h
                StrFmt.Alignment = StringAlignment.Center '文字を後で真ん中に指定
                MyGraphics.DrawString(Format(計算条件.擁壁形状.盛高, "#,##0.000"), MyFont, Brushes.Black, C, StrFmt)
                MyGraphics.ResetTransform()

                '---------------------------
                '勾配線θー３' 
                A.X = RectX + (計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ + 計算条件.擁壁形状.天幅 + 計算条件.擁壁形状.平坦) * Scale
                A.Y = Height - MarginY - 計算条件.擁壁形状.壁高 * Scale
                MyGraphics.TranslateTransform(A.X, A.Y)

                ' The negative angle turns local X up the embankment slope; for example, 盛Ｎ 1.5
                ' gives −33.69°.
                RotateAngle = -Math.Atan(1 / 計算条件.擁壁形状.盛Ｎ) * (180.0! / MyPI)
                MyGraphics.RotateTransform(RotateAngle)
                C.X = 計算条件.擁壁形状.盛高 * Math.Sqrt(1 + Math.Pow(計算条件.擁壁形状.盛Ｎ, 2)) * Scale / 2
                If 計算条件.上載荷重.qⅡ <= 0 Then
                    C.Y = 0
                Else
                    ' When qⅡ arrows stand sv / 2 tall on the slope, the label is shifted off the
                    ' slope by their perpendicular height, sv / 2 × cos(ST). For example, 盛Ｎ 1.5
                    ' gives −10 × 0.832 = −8.3, which is stored as −8.
                    C.Y = -sv / 2 * Math.Sin((MyPI / 2) - ST)
                End If
                ' The 盛Ｎ ratio is shown with one decimal, unlike the three decimals used for the
                ' wall faces.
                MyGraphics.DrawString("1:" + Format(計算条件.擁壁形状.盛Ｎ, "0.0"), MyFont, Brushes.Black, C, StrFmt)
                MyGraphics.ResetTransform()
            End If

            '-----------------------------
            'q(上載荷重)を書く
            '------------------------------------
            寸法線Pen.CustomStartCap = New Drawing2D.AdjustableArrowCap(3, 3, True) 'start
            寸法線Pen.EndCap = Drawing2D.LineCap.NoAnchor 'end

            '盛土高さ０で上載荷重ｑのみのとき----------------------------------------
            If 計算条件.擁壁形状.盛高 <= 0 And 計算条件.上載荷重.qⅠ > 0 Then
                '寸法線①
                A.X = RectX + (計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ + 計算条件.擁壁形状.天幅) * Scale
                ' In this case the load rests on the level ground at the top of the back face. The
                ' first arrow runs from the surface up sv / 2, with its filled head at the
                ' surface.
                A.Y = Height - MarginY - (計算条件.擁壁形状.壁高 + 計算条件.擁壁形状.盛高) * Scale
                B.X = A.X
                B.Y = A.Y - sv / 2
                MyGraphics.DrawLine(寸法線Pen, A, B)

                '寸法線②
                寸法線Pen.StartCap = Drawing2D.LineCap.NoAnchor
                寸法線Pen.EndCap = Drawing2D.LineCap.NoAnchor
                A = B
                B.X = A.X + (Width - MarginX - A.X) / 2
                ' The load's top line reaches the same halfway end point as the ground line.
                MyGraphics.DrawLine(寸法線Pen, A, B)

                ' 喰い違い矢印を書く-------------------------------------------
                寸法線Pen.CustomEndCap = New Drawing2D.AdjustableArrowCap(3, 3, True) 'end
                B.Y = B.Y + sv / 2
                ' Arrows are added every sv px while they stay at least sv short of B.X, and the
                ' end cap puts each head on the ground. Example: A.X 300 and B.X 400 add arrows at
                ' 320, 340, 360, 380 and 400.
                Do While (A.X <= (B.X - sv))
                    A.X = A.X + sv
                    MyGraphics.DrawLine(寸法線Pen, A.X, A.Y, A.X, B.Y)
                Loop

                ' The loop advanced A.X, so it is reset to the load's start before the label is
                ' centred.
                A.X = RectX + (計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ + 計算条件.擁壁形状.天幅) * Scale
                C.X = A.X + (B.X - A.X) / 2
                ' LineAlignment is still Far here, so the label sits on the load's top line.
                C.Y = A.Y
                DataRange = "q=" + Format(計算条件.上載荷重.qⅠ, "0.000") + "kN/m2"
                StrFmt.Alignment = StringAlignment.Center
                MyGraphics.DrawString(DataRange, MyFont, Brushes.Black, C, StrFmt)
            End If

            '盛土あって上載荷重ｑのみのとき----------------------------------------
            If 計算条件.擁壁形状.盛高 > 0 And 計算条件.擁壁形状.平坦 > 0 And 計算条件.上載荷重.qⅠ > 0 Then
                '寸法線①
                A.X = RectX + (計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ + 計算条件.擁壁形状.天幅) * Scale
                ' Here the load covers only the flat: there is an arrow at each end of 平坦 and
                ' filler arrows between them, all with the head at the surface.
                A.Y = Height - MarginY - 計算条件.擁壁形状.壁高 * Scale
                B.X = A.X
                B.Y = A.Y - sv / 2
                MyGraphics.DrawLine(寸法線Pen, A, B)

                '寸法線②
                A.X = A.X + 計算条件.擁壁形状.平坦 * Scale
                B.X = A.X
                MyGraphics.DrawLine(寸法線Pen, A, B)

                ' 喰い違い矢印を書く-------------------------------------------
                A.X = RectX + (計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ + 計算条件.擁壁形状.天幅) * Scale
                ' A.X restarts at the start of the flat. The arrows reuse A.Y (the surface) and
                ' B.Y (sv / 2 above it) from the end arrows.
                Do While (A.X <= (B.X - sv))
                    A.X = A.X + sv
                    MyGraphics.DrawLine(寸法線Pen, A.X, A.Y, A.X, B.Y)
                Loop

                寸法線Pen.StartCap = Drawing2D.LineCap.NoAnchor
                寸法線Pen.EndCap = Drawing2D.LineCap.NoAnchor

                A.X = RectX + (計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ + 計算条件.擁壁形状.天幅) * Scale
                A.Y = B.Y
                ' The top line joins the tops of the start and end arrows, because B still holds
                ' the far end's top.
                MyGraphics.DrawLine(寸法線Pen, A, B)

                ' This load is named qⅠ only when another load is present; otherwise it is plain
                ' q.
                If 計算条件.上載荷重.qⅡ > 0 Or 計算条件.上載荷重.qⅢ > 0 Then
                    DataRange = "qⅠ=" + Format(計算条件.上載荷重.qⅠ, "0.000") + "kN/m2"
                Else
                    DataRange = "q=" + Format(計算条件.上載荷重.qⅠ, "0.000") + "kN/m2"
                End If
                ' This is the same width estimate as for 平坦; for example, "q=10.000kN/m2" has 13
                ' characters, and 13 × 11 = 143 px.
                Dim ketasu As Single = DataRange.Length * MyFont.Size

                A.X = RectX + (計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ + 計算条件.擁壁形状.天幅) * Scale
                C.Y = B.Y
                If ketasu < 計算条件.擁壁形状.平坦 * Scale Then '平坦幅に納まるとき
                    C.X = A.X + 計算条件.擁壁形状.平坦 * Scale / 2
                Else
                    ' When the text does not fit, a short marker goes in the middle of the flat,
                    ' and the full text, prefixed with ※, is written from the end of the flat, sv
                    ' below the top line.
                    C.X = A.X + 計算条件.擁壁形状.平坦 * Scale / 2
                    MyGraphics.DrawString("ｑⅠ", MyFont, Brushes.Black, C, StrFmt)
                    C.X = A.X + 計算条件.擁壁形状.平坦 * Scale
                    C.Y = C.Y + sv
                    DataRange = "※" + " " + DataRange
                    ' These Near settings remain in StrFmt, so the qⅡ and qⅢ blocks set their own
                    ' alignments before drawing.
                    StrFmt.Alignment = StringAlignment.Near
                    StrFmt.LineAlignment = StringAlignment.Near
                End If

                MyGraphics.DrawString(DataRange, MyFont, Brushes.Black, C, StrFmt)
            End If

            '-----------------------------
            '擁壁盛土上載荷重のｑⅡがあるとき-------------------------------
            If 計算条件.擁壁形状.盛高 > 0 And 計算条件.上載荷重.qⅡ > 0 Then
                寸法線Pen.CustomStartCap = New Drawing2D.AdjustableArrowCap(3, 3, True) 'start
                寸法線Pen.EndCap = Drawing2D.LineCap.NoAnchor 'end

                A.X = RectX + (計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ + 計算条件.擁壁形状.天幅 + 計算条件.擁壁形状.平坦) * Scale
                ' The qⅡ load follows the embankment slope, starting with an arrow at the foot of
                ' the slope.
                A.Y = Height - MarginY - 計算条件.擁壁形状.壁高 * Scale
                B.X = A.X
                B.Y = A.Y - sv / 2
                MyGraphics.DrawLine(寸法線Pen, A, B)

                ' B.X marks the top of the slope; B.Y is recomputed for each arrow.
                B.X = A.X + 計算条件.擁壁形状.盛高 * 計算条件.擁壁形状.盛Ｎ * Scale
                ' 喰い違い矢印を書く-------------------------------------------
                Do While (A.X <= (B.X - sv))
                    A.X = A.X + sv
                    ' Each step climbs sv × tan(ST) = sv / 盛Ｎ, so each arrow's foot stays on the
                    ' slope; for example, 盛Ｎ 1.5 climbs 13.3 px per 20 px step.
                    A.Y = A.Y - sv * Math.Tan(ST)
                    B.Y = A.Y - sv / 2
                    MyGraphics.DrawLine(寸法線Pen, A.X, A.Y, A.X, B.Y)
                Loop

                A.X = RectX + (計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ + 計算条件.擁壁形状.天幅 + 計算条件.擁壁形状.平坦 + 計算条件.擁壁形状.盛高 * 計算条件.擁壁形状.盛Ｎ) * Scale
                ' A separate arrow is drawn at the top of the slope, where the level ground
                ' begins.
                A.Y = Height - MarginY - (計算条件.擁壁形状.壁高 + 計算条件.擁壁形状.盛高) * Scale
                B.X = A.X
                B.Y = A.Y - sv / 2
                MyGraphics.DrawLine(寸法線Pen, A.X, A.Y, B.X, B.Y)

                ' 矢印の上端を結ぶ線を書く
                寸法線Pen.StartCap = Drawing2D.LineCap.NoAnchor
                寸法線Pen.EndCap = Drawing2D.LineCap.NoAnchor
                A.X = RectX + (計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ + 計算条件.擁壁形状.天幅 + 計算条件.擁壁形状.平坦) * Scale
                A.Y = Height - MarginY - 計算条件.擁壁形状.壁高 * Scale - sv / 2
                ' The connecting line runs from the first arrow's top to the last arrow's top,
                ' parallel to the slope.
                MyGraphics.DrawLine(寸法線Pen, A.X, A.Y, B.X, B.Y)

                ' qⅡの文字列の座標（喰い違い矢印の真ん中で少し左に移動)の座標を指定する
                C.X = A.X + 計算条件.擁壁形状.盛高 * 計算条件.擁壁形状.盛Ｎ * Scale / 2
                C.Y = A.Y - 計算条件.擁壁形状.盛高 * Scale / 2 - sv
                StrFmt.Alignment = StringAlignment.Far
                StrFmt.LineAlignment = StringAlignment.Far
                ' Load names follow which loads exist. With qⅠ, this one is ｑⅡ; without qⅠ but
                ' with qⅢ, it becomes ｑⅠ; alone, it is plain ｑ. The value shown is always qⅡ.
                If 計算条件.上載荷重.qⅠ > 0 Then
                    MyGraphics.DrawString("ｑⅡ", MyFont, Brushes.Black, C, StrFmt)
                ElseIf 計算条件.上載荷重.qⅢ > 0 Then
                    MyGraphics.DrawString("ｑⅠ", MyFont, Brushes.Black, C, StrFmt)
                Else
                    MyGraphics.DrawString("ｑ", MyFont, Brushes.Black, C, StrFmt)
                End If

                C.X = C.X + sv * 2
                ' The full text is written with Near/Near alignment, 2 × sv right of the marker
                ' and at mid-slope height.
                C.Y = A.Y - 計算条件.擁壁形状.盛高 * Scale / 2
                If 計算条件.上載荷重.qⅠ > 0 Then
                    DataRange = "※" + " " + "qⅡ=" + Format(計算条件.上載荷重.qⅡ, "0.000") + "kN/m2"
                ElseIf 計算条件.上載荷重.qⅢ > 0 Then
                    DataRange = "※" + " " + "qⅠ=" + Format(計算条件.上載荷重.qⅡ, "0.000") + "kN/m2"
                Else
                    DataRange = "※" + " " + "q=" + Format(計算条件.上載荷重.qⅡ, "0.000") + "kN/m2"
                End If
                StrFmt.Alignment = StringAlignment.Near
                StrFmt.LineAlignment = StringAlignment.Near
                MyGraphics.DrawString(DataRange, MyFont, Brushes.Black, C, StrFmt)
            End If

            '-----------------------------
            '擁壁盛土上載荷重のｑⅢがあるとき-----------------------------------

            If 計算条件.擁壁形状.盛高 > 0 And 計算条件.上載荷重.qⅢ > 0 Then
                ' The qⅠ and qⅡ parts clear the caps, so the start arrow is set again here.
                寸法線Pen.CustomStartCap = New Drawing2D.AdjustableArrowCap(3, 3, True) 'start
                寸法線Pen.EndCap = Drawing2D.LineCap.NoAnchor 'end
                '寸法線①
                A.X = RectX + (計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ + 計算条件.擁壁形状.天幅 + 計算条件.擁壁形状.平坦 + 計算条件.擁壁形状.盛高 * 計算条件.擁壁形状.盛Ｎ) * Scale
                ' The qⅢ load begins at the top of the embankment slope and runs level to the
                ' halfway end point, like the load on flat ground.
                A.Y = Height - MarginY - (計算条件.擁壁形状.壁高 + 計算条件.擁壁形状.盛高) * Scale
                B.X = A.X
                B.Y = A.Y - sv / 2
                MyGraphics.DrawLine(寸法線Pen, A, B)

                '寸法線②
                寸法線Pen.StartCap = Drawing2D.LineCap.NoAnchor
                寸法線Pen.EndCap = Drawing2D.LineCap.NoAnchor
                A = B
                B.X = A.X + (Width - MarginX - A.X) / 2
                MyGraphics.DrawLine(寸法線Pen, A, B)

                寸法線Pen.CustomEndCap = New Drawing2D.AdjustableArrowCap(3, 3, True) 'end

                ' 喰い違い矢印を書く-------------------------------------------
                B.Y = B.Y + sv / 2
                ' Filler arrows repeat every sv px from the top line down to B.Y at the ground,
                ' with the end-cap head at the ground.
                Do While (A.X <= (B.X - sv))
                    A.X = A.X + sv
                    MyGraphics.DrawLine(寸法線Pen, A.X, A.Y, A.X, B.Y)
                Loop

                A.X = RectX + (計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.前Ｎ + 計算条件.擁壁形状.天幅 + 計算条件.擁壁形状.平坦 + 計算条件.擁壁形状.盛高 * 計算条件.擁壁形状.盛Ｎ) * Scale
                C.X = A.X + (B.X - A.X) / 2
                C.Y = A.Y
                ' The name is qⅢ when both other loads exist, qⅡ when one of them does, and
                ' otherwise q. The value shown is always qⅢ.
                If 計算条件.上載荷重.qⅠ > 0 And 計算条件.上載荷重.qⅡ > 0 Then
                    DataRange = "qⅢ=" + Format(計算条件.上載荷重.qⅢ, "0.000") + "kN/m2"
                ElseIf 計算条件.上載荷重.qⅠ > 0 Or 計算条件.上載荷重.qⅡ > 0 Then
                    DataRange = "qⅡ=" + Format(計算条件.上載荷重.qⅢ, "0.000") + "kN/m2"
                Else
                    DataRange = "q=" + Format(計算条件.上載荷重.qⅢ, "0.000") + "kN/m2"
                End If
                ' Far and Center are set explicitly because earlier blocks may have left Near
                ' alignment in StrFmt.
                StrFmt.LineAlignment = StringAlignment.Far
                StrFmt.Alignment = StringAlignment.Center
                MyGraphics.DrawString(DataRange, MyFont, Brushes.Black, C, StrFmt)

            End If

            '-----------------------------
            '後始末
            '------------------------------------
            KeyPen.Dispose()
            寸法線Pen.Dispose()
            MyFont.Dispose() 'フォント指定の後始末
            StrFmt.Dispose() '書式指定の後始末
            MyGraphics.Dispose() '位置指定終了
        End If

        ' Both branches reach this line, so the function returns True whenever it completes.
        Return True

    End Function
End Module
