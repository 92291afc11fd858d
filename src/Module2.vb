''' <summary>
''' Checks a gravity retaining wall per unit length: body weight and centroid, active earth pressure
''' by trial slip wedges one degree apart keeping the largest thrust, then overturning eccentricity,
''' sliding, bearing and finally concrete stresses on the base section. Every routine takes the
''' conditions and results ByRef, stores values in 計算結果 and writes labels and DataTables on Form1
''' directly, returning True except when 土圧解析表示 fails filling a row. Data flows through 計算結果: 自重計算
''' fills load slot 0 and 土圧解析表示 slot 1 of 荷重集計.h, which 荷重集計表示 totals into ΣV, ΣH, d and e for
''' 判定結果表示. 土圧計算, which calls 楔重量計算 once per trial, must precede 土圧解析表示, and 応力荷重集計処理, 応力荷重表示処理 and
''' 応力判定結果表示 must run in that order. Every static/seismic branch is chosen by testing κh = 0.
''' </summary>
Module Module2
    ''' <summary>
    ''' This must run first, because the ReDim clears the load table that 土圧解析表示 and 荷重集計表示 fill and
    ''' read. Wc is the trapezoid area × γc. Hc = Wc·κh is 0 in the static case. Example: 天幅 0.5, 底幅
    ''' 1.5, 壁高 3 and γc 23 give Wc = 69 and Yc = 1.25.
    ''' </summary>
    Public Function 自重計算(ByRef 計算条件 As Class1.計算条件, ByRef 計算結果 As Class1.計算結果) As Boolean
        ReDim 計算結果.荷重集計.h(2)

        計算結果.自重.Wc = ((計算条件.擁壁形状.天幅 + 計算条件.擁壁形状.底幅) / 2) * 計算条件.擁壁形状.壁高 * 計算条件.Con.γｃ
        計算結果.自重.Hc = 計算結果.自重.Wc * 計算条件.地震荷重.κh
        計算結果.自重.Xc = 計算条件.擁壁形状.底幅 / 2 + ((計算条件.擁壁形状.壁高 / 6) * ((2 * 計算条件.擁壁形状.天幅 + 計算条件.擁壁形状.底幅) / (計算条件.擁壁形状.天幅 + 計算条件.擁壁形状.底幅)) * (計算条件.擁壁形状.前Ｎ - 計算条件.擁壁形状.背Ｎ))
        計算結果.自重.Yc = (計算条件.擁壁形状.壁高 / 3) * (2 * 計算条件.擁壁形状.天幅 + 計算条件.擁壁形状.底幅) / (計算条件.擁壁形状.天幅 + 計算条件.擁壁形状.底幅)

        ' Xc, computed just above, is B/2 shifted by (H/6)·(2a + b)/(a + b)·(前Ｎ − 背Ｎ), so equal
        ' batters give exactly B/2; with 天幅 0.5, 底幅 1.5, 壁高 3 and 前Ｎ − 背Ｎ = 0.2 it is 0.75 + 0.625
        ' × 0.2 = 0.875. The labels show three decimals while 計算結果 keeps the unrounded values.
        Form1.躯体重量Lbl.Text = Format(計算結果.自重.Wc, "#,##0.000")
        Form1.慣性力Lbl.Text = Format(計算結果.自重.Hc, "#,##0.000")
        Form1.躯体重心XcLbl.Text = Format(計算結果.自重.Xc, "#,##0.000")
        Form1.躯体重心YcLbl.Text = Format(計算結果.自重.Yc, "#,##0.000")

        計算結果.荷重集計.h(0).荷重 = "自重"
        計算結果.荷重集計.h(0).V = 計算結果.自重.Wc
        計算結果.荷重集計.h(0).H = 計算結果.自重.Hc
        計算結果.荷重集計.h(0).X = 計算結果.自重.Xc
        計算結果.荷重集計.h(0).Y = 計算結果.自重.Yc
        計算結果.荷重集計.h(0).Vx = 計算結果.自重.Wc * 計算結果.自重.Xc
        計算結果.荷重集計.h(0).Hy = 計算結果.自重.Hc * 計算結果.自重.Yc
        Return True
    End Function
    ''' <summary>
    ''' Finds the active thrust by the trial-wedge method: for each slip angle ω, rising in 1°
    ''' steps, 楔重量計算 supplies the wedge weight and the slip length, the force balance gives P, and
    ''' the index of the largest P is kept in MaxIdx. Every trial is stored in 楔土圧 so 土圧解析表示 can
    ''' list the neighbourhood of the peak.
    ''' </summary>
    Public Function 土圧計算(ByRef 計算条件 As Class1.計算条件, ByRef 計算結果 As Class1.計算結果) As Boolean

        Dim δ As Single                 '壁面摩擦角
        Dim θ As Single                 '擁壁背面角度（Rad)
        ' Embankment slope angle from horizontal, atan(1/盛Ｎ); 楔重量計算 receives it as β, so 盛高/tan β
        ' there equals 盛高·盛Ｎ.
        Dim θ1 As Single
        Dim φ As Single              '内部摩擦角
        Dim ω As Single                 'すべり面角度
        Dim Z As Single                '粘着高さ
        Dim i As Short                  '角度増分ループ
        Dim Ｗ As Single                '楔重量
        Dim Ｐ As Single                '楔土圧
        Dim ω3 As Single                '壁面に作用する地震時の慣性主働土圧の水平角
        Dim ω4 As Single                '（楔土圧αの算定に必要）
        Dim Pai As Single                '円周率
        ' Receives the slip length below any crack from 楔重量計算 through its ByRef L, for the
        ' cohesion term of P.
        Dim l As Single                 '楔摩擦長
        ' Local structure whose λ array 楔重量計算 resets and refills on each trial; the three widths
        ' are copied into that trial's b array before the next call overwrites them.
        Dim 載荷幅 As Class1.載荷幅

        ' Reallocating drops the trials of any earlier run, so MaxIdx and the listing only see
        ' this run's values.
        ReDim 計算結果.主働土圧.楔土圧(89)
        ' Three surcharge widths, weighted by qⅠ, qⅡ and qⅢ in the weight returned by 楔重量計算.
        ReDim 載荷幅.λ(2)
        ' θ below is the back-face angle from vertical, so tan θ = 背Ｎ; 楔重量計算 gets it as α and uses
        ' 壁高·tan α as the horizontal lean of the back face.
        Pai = CSng(Math.PI)                'πの算定（ラジアン）ラジアン係数
        θ = CSng(Math.Atan(計算条件.擁壁形状.背Ｎ / 1))                 'Θ角度の算定（ラジアン）
        θ1 = CSng(Math.Atan(1 / 計算条件.擁壁形状.盛Ｎ))
        ' Static (κh = 0) uses δ = 2φ/3 and ω3 = 0, and from φ = 1° ω4 stays 0, so trials start at φ. Seismic
        ' uses δ = φ/2 and ω3 = atan κh, and trials start ω4 whole degrees lower. κh = 0.2 gives
        ' ω3 ≈ 11.31° and ω4 = 11. For φ = 30°, δ is 20° static and 15° seismic.
        φ = 計算条件.裏込土.φ * (Pai / 180)      '内部摩擦角の算定（ラジアン）
        '
        If 計算条件.地震荷重.κh = 0 Then            '静止時の場合
            δ = 2 * 計算条件.裏込土.φ / 3 * (Pai / 180)       '壁面摩擦角δの算定（ラジアン）
            ω3 = 0
        Else
            δ = 計算条件.裏込土.φ / 2 * (Pai / 180)
            ω3 = CSng(Math.Atan(計算条件.地震荷重.κh))
            ω4 = CSng(Math.Floor(ω3 * (180 / Pai)))
        End If
        ' Below φ = ω4 + 1 the start would fall under 1°: ω4 is lowered so the first trial lies
        ' between 1° and 2°, the wedge stays finite and the trials fit the 90 slots.
        ω4 = Math.Min(ω4, CSng(Math.Floor(計算条件.裏込土.φ)) - 1)
        '
        Z = CSng(2 * 計算条件.裏込土.ｃ / 計算条件.裏込土.γ * Math.Tan(((45 * (Pai / 180)) + (φ / 2))))
        '
        計算結果.主働土圧.Z = Z
        '
        i = 0
        ω = 0
        計算結果.主働土圧.MaxIdx = 0
        ' Z is the crack depth 2c/γ·tan(45° + φ/2); c = 10, γ = 18 and φ = 30°
        ' give 1.92. c = 0 gives 0, which takes the no-crack paths. The loop test sees the
        ' previous ω, so the first trial at or past 90° is still computed. Static φ = 30° gives ω
        ' from 30° to 90°: 61 trials in indices 0 to 60 of the 90 slots.
        Do Until (ω * (180 / Pai) >= 90)            ' 90°まで処理する。
            ' Gives slot i its own three-element b array before λ(0) to λ(2) are copied in. Each
            ' pass sets ω = φ − ω4° + i°, gets W and l, then P = (W·sin(ω − φ + ω3)/cos ω3 −
            ' c·l·cos φ)/cos(ω − φ − θ − δ), so cohesion along the slip lowers the thrust.
            ' Example, static, c 0, θ 0, φ 30°, δ 20°, 壁高 3, γ 18, no surcharge, ω 60°: area
            ' 2.598, W 46.77, P = 46.77 × 0.5/cos 10° ≈ 23.75.
            ReDim 計算結果.主働土圧.楔土圧(i).b(2)
            '
            ω = (φ - ω4 * (Pai / 180)) + (i * (Pai / 180))       'すべり面角度
            Ｗ = 楔重量計算(計算条件, ω, 載荷幅, l, θ, θ1, Z)

            '試行くさびによる土圧計算式
            Ｐ = CSng((Ｗ / Math.Cos(ω3) * Math.Sin(ω - φ + ω3) - 計算条件.裏込土.ｃ * l * Math.Cos(φ)) / Math.Cos(ω - φ - θ - δ))
            '
            計算結果.主働土圧.楔土圧(i).ω = ω
            計算結果.主働土圧.楔土圧(i).b(0) = 載荷幅.λ(0)
            計算結果.主働土圧.楔土圧(i).b(1) = 載荷幅.λ(1)
            計算結果.主働土圧.楔土圧(i).b(2) = 載荷幅.λ(2)
            計算結果.主働土圧.楔土圧(i).l = l
            計算結果.主働土圧.楔土圧(i).W = Ｗ
            計算結果.主働土圧.楔土圧(i).P = Ｐ
            '
            If Ｐ >= 計算結果.主働土圧.楔土圧(計算結果.主働土圧.MaxIdx).P Then
                計算結果.主働土圧.MaxIdx = i
            End If
            ' The >= test just above lets a later trial with an equal P take MaxIdx, so ties
            ' resolve to the larger ω; on the first pass slot 0 is compared with itself and MaxIdx
            ' stays 0.
            i += 1
        Loop
        '
        計算結果.主働土圧.Pav = 計算結果.主働土圧.楔土圧(計算結果.主働土圧.MaxIdx).P * Math.Sin(θ + δ)
        計算結果.主働土圧.Pah = 計算結果.主働土圧.楔土圧(計算結果.主働土圧.MaxIdx).P * Math.Cos(θ + δ)
        計算結果.主働土圧.Ya = 計算条件.擁壁形状.壁高 / 3
        計算結果.主働土圧.Xa = 計算条件.擁壁形状.底幅 - 計算結果.主働土圧.Ya * 計算条件.擁壁形状.背Ｎ
        ' The peak P is split at θ + δ from horizontal: θ 0 and δ 20° give Pav ≈ 0.342P and Pah ≈
        ' 0.940P. Xa = B − Ya·背Ｎ puts the point of action on the back face at a third of the wall
        ' height: B 1.5, 壁高 3, 背Ｎ 0.3 give Ya 1 and Xa 1.2.
        Return True
    End Function
    ''' <summary>
    ''' Returns the weight of one trial wedge for slip angle ω: soil area × γ plus the surcharge
    ''' widths × qⅠ, qⅡ and qⅢ. 土圧計算 passes θ and θ1 as α and β. L is set to the slip length
    ''' below any crack, and 載荷幅 to the loaded widths.
    ''' </summary>
    Public Function 楔重量計算(ByRef 計算条件 As Class1.計算条件, ByVal ω As Single, ByRef 載荷幅 As Class1.載荷幅, ByRef L As Single, Optional ByVal α As Single = 0, Optional ByVal β As Single = 0, Optional ByVal Z As Single = 0) As Single
        ' Wedge outline as a point list with the origin at the heel, x running into the backfill
        ' and y upward; the slot after the last used point is closed back to the origin before the
        ' area sum.
        Dim 楔面積 As Class1.楔面積                 '面積計算構造体の変数宣言
        Dim ωd As Single                '法肩-terrainと楔下面とを結ぶ線の角度 法肩とterrainと最下段の交点
        Dim ωe As Single                '法肩-terrainと背面最下点を結ぶ線の角度
        Dim bx, by As Single            'Terrainと楔下面との交点座標
        Dim dx As Single                'Terrainの延長による水平方向の増分
        Dim b1 As Single
        Dim idx As Short                'ポインタ
        Dim n As Short

        ' Seven slots: the deepest branch (flat width, embankment and crack with ω below ωd) uses
        ' points 0 to 5 plus the closing point 6. The widths a branch does not set keep what
        ' DataClear(3) left in them and still enter the returned weight.
        ReDim 楔面積.座標(6)
        載荷幅.DataClear(3)

        ' ωd and ωe are only worked out for a positive β, otherwise both stay 0. ωd is the slip
        ' angle whose line from the heel reaches the crest at x = 平坦 + 盛高·盛Ｎ − 壁高·背Ｎ, height 壁高 +
        ' 盛高 − Z; ωe reaches the end of the flat at x = 平坦 − 壁高·背Ｎ, height 壁高 − Z; an x of 0 or
        ' less gives 90°. Example: 壁高 3, 盛高 2, 盛Ｎ 1.5, 平坦 0, 背Ｎ 0, Z 0 give ωd = atan(5/3) ≈
        ' 59.04°.
        If β > 0 Then
            '95/12/29データ不足UP
            b1 = 計算条件.擁壁形状.平坦 + 計算条件.擁壁形状.盛高 * 計算条件.擁壁形状.盛Ｎ - 計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.背Ｎ
            If b1 <= 0 Then
                ωd = Math.PI / 2
            Else
                ωd = CSng(Math.Atan((計算条件.擁壁形状.壁高 + 計算条件.擁壁形状.盛高 - Z) / b1))
            End If
            b1 = 計算条件.擁壁形状.平坦 - 計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.背Ｎ
            If b1 > 0 Then
                ωe = CSng(Math.Atan((計算条件.擁壁形状.壁高 - Z) / b1))
            Else
                ωe = Math.PI / 2
            End If
        End If
        '
        idx = 0
        楔面積.座標(idx).Xi = 0
        楔面積.座標(idx).Yi = 0

        ' Point 1 is the top of the back face, 壁高·背Ｎ in front of the heel; its own Xi is still 0
        ' after the ReDim, so it ends at −壁高·背Ｎ.
        idx += 1
        楔面積.座標(idx).Xi = 楔面積.座標(idx).Xi - 計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.背Ｎ
        楔面積.座標(idx).Yi = 計算条件.擁壁形状.壁高

        idx += 1
        ' Level backfill: the slip line meets the ground at x = 壁高/tan ω. Example 壁高 3, 背Ｎ 0, ω
        ' 45°: points (0,0), (0,3), (3,3) give area 4.5, so γ 18, λ(0) 3 and qⅠ 10 give 81 + 30 =
        ' 111, and L = 3/sin 45° ≈ 4.243.
        If 計算条件.擁壁形状.盛高 <= 0 Then                                  '盛土荷重なし
            ' With a crack depth Z the surface point sits at x = (壁高 − Z)/tan ω and a vertical
            ' drop of Z joins it to the slip line, so L counts only the slip below the crack.
            If Z <= 0 Then
                楔面積.座標(idx).Xi = CSng((計算条件.擁壁形状.壁高) / Math.Tan(ω))
                楔面積.座標(idx).Yi = 楔面積.座標(idx - 1).Yi
            Else                                                  '宅地造成法第３条の場合
                楔面積.座標(idx).Xi = CSng((計算条件.擁壁形状.壁高 - Z) / Math.Tan(ω))
                楔面積.座標(idx).Yi = 楔面積.座標(idx - 1).Yi

                idx += 1
                楔面積.座標(idx).Xi = 楔面積.座標(idx - 1).Xi
                楔面積.座標(idx).Yi = 楔面積.座標(idx - 1).Yi - Z
            End If

            載荷幅.λ(0) = CSng((計算条件.擁壁形状.壁高 - Z) / Math.Tan(ω) + 計算条件.擁壁形状.壁高 * Math.Tan(α))           '背面最下点より後端までの距離
            ' λ(0) just above is the surcharge width from the back-face top to the slip point, (壁高
            ' − Z)/tan ω + 壁高·tan α.
            L = CSng((計算条件.擁壁形状.壁高 - Z) / Math.Sin(ω))                                                  '傾斜面積に対する長さ
            '95/12/29データ不足UP
        ElseIf 計算条件.擁壁形状.平坦 = 0 And 計算条件.擁壁形状.盛高 > 0 Then
            ' dx is the height of the slope line, run back from the back-face top at (−壁高·背Ｎ, 壁高),
            ' above 壁高 at x = 0, so that line is y = 壁高 + dx + x·tan β.
            dx = 計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.背Ｎ * Math.Tan(β)
            If Z <= 0 Then
                ' ω below ωd: the slip passes beyond the crest, so the outline climbs the slope to
                ' the crest and runs along the top to x = (壁高 + 盛高)/tan ω. λ(1) is the slope's
                ' plan width and λ(2) the plateau width from crest to slip point. Example 壁高 3, 盛高
                ' 2, 盛Ｎ 1.5, 背Ｎ 0, ω 55°: end x ≈ 3.501, λ(1) 3, λ(2) ≈ 0.501.
                If ω < ωd Then
                    楔面積.座標(idx).Xi = 楔面積.座標(idx - 1).Xi + 計算条件.擁壁形状.盛高 * 計算条件.擁壁形状.盛Ｎ
                    楔面積.座標(idx).Yi = 楔面積.座標(idx - 1).Yi + 計算条件.擁壁形状.盛高

                    idx += 1
                    楔面積.座標(idx).Xi = CSng((計算条件.擁壁形状.壁高 + 計算条件.擁壁形状.盛高) / Math.Tan(ω))
                    楔面積.座標(idx).Yi = 楔面積.座標(idx - 1).Yi

                    載荷幅.λ(1) = CSng(計算条件.擁壁形状.盛高 / Math.Tan(β))                            '盛土荷重幅
                    載荷幅.λ(2) = CSng((計算条件.擁壁形状.壁高 + 計算条件.擁壁形状.盛高) / Math.Tan(ω) - (計算条件.擁壁形状.盛高 / Math.Tan(β) - 計算条件.擁壁形状.壁高 * Math.Tan(α)))   '後端荷重幅
                    L = CSng((計算条件.擁壁形状.壁高 + 計算条件.擁壁形状.盛高) / Math.Sin(ω))                  '傾斜面積に対する長さ
                Else
                    ' Otherwise the slip line hits the slope: solving x·tan ω = 壁高 + dx + x·tan β
                    ' gives point B. With 壁高 3, 背Ｎ 0, tan β = 2/3 and ω 60°, bx ≈ 2.816, by ≈
                    ' 4.877 and L ≈ 5.632; λ(1) is the slope width from the back-face top to B.
                    bx = CSng(-(計算条件.擁壁形状.壁高 + dx) / (Math.Tan(β) - Math.Tan(ω)))
                    by = CSng(bx * Math.Tan(ω))
                    楔面積.座標(idx).Xi = bx                                            'Ｂ点
                    楔面積.座標(idx).Yi = by
                    載荷幅.λ(1) = CSng(-(計算条件.擁壁形状.壁高 + dx) / (Math.Tan(β) - Math.Tan(ω)) + 計算条件.擁壁形状.壁高 * Math.Tan(α))
                    L = CSng(by / Math.Sin(ω))                  '傾斜面積に対する長さ
                End If
            Else                                                  '宅地造成法第３条の場合
                ' Crack variants of the two cases above: the surface point lies Z above the slip
                ' line's end and a vertical drop of Z joins them.
                If ω < ωd Then
                    楔面積.座標(idx).Xi = 楔面積.座標(idx - 1).Xi + 計算条件.擁壁形状.盛高 * 計算条件.擁壁形状.盛Ｎ
                    楔面積.座標(idx).Yi = 楔面積.座標(idx - 1).Yi + 計算条件.擁壁形状.盛高

                    idx += 1
                    楔面積.座標(idx).Xi = CSng((計算条件.擁壁形状.壁高 + 計算条件.擁壁形状.盛高 - Z) / Math.Tan(ω))
                    楔面積.座標(idx).Yi = 楔面積.座標(idx - 1).Yi

                    idx += 1
                    楔面積.座標(idx).Xi = 楔面積.座標(idx - 1).Xi
                    楔面積.座標(idx).Yi = 楔面積.座標(idx - 1).Yi - Z

                    載荷幅.λ(1) = CSng(計算条件.擁壁形状.盛高 / Math.Tan(β))
                    載荷幅.λ(2) = CSng((計算条件.擁壁形状.壁高 + 計算条件.擁壁形状.盛高 - Z) / Math.Tan(ω) - (計算条件.擁壁形状.盛高 / Math.Tan(β) - 計算条件.擁壁形状.壁高 * Math.Tan(α)))
                    L = CSng((計算条件.擁壁形状.壁高 + 計算条件.擁壁形状.盛高 - Z) / Math.Sin(ω))
                Else
                    ' The slope line lowered by Z is intersected with the slip line; (bx, by + Z)
                    ' then lies on the slope surface and (bx, by) on the slip line, so L = by/sin
                    ' ω leaves out the crack.
                    bx = CSng(-(計算条件.擁壁形状.壁高 + dx - Z) / (Math.Tan(β) - Math.Tan(ω)))
                    by = CSng(bx * Math.Tan(ω))

                    楔面積.座標(idx).Xi = bx
                    楔面積.座標(idx).Yi = by + Z

                    idx += 1
                    楔面積.座標(idx).Xi = bx
                    楔面積.座標(idx).Yi = by
                    載荷幅.λ(1) = CSng(-(計算条件.擁壁形状.壁高 + dx - Z) / (Math.Tan(β) - Math.Tan(ω)) + 計算条件.擁壁形状.壁高 * Math.Tan(α))
                    L = CSng(by / Math.Sin(ω))
                End If
            End If
        ElseIf 計算条件.擁壁形状.平坦 > 0 And 計算条件.擁壁形状.盛高 > 0 Then   '95/12/29データ不足UP
            ' The slope now starts at x = 平坦 − 壁高·背Ｎ, so dx = (壁高·背Ｎ − 平坦)·tan β, which turns
            ' negative once the flat reaches past x = 0.
            dx = ((計算条件.擁壁形状.壁高 * 計算条件.擁壁形状.背Ｎ) - 計算条件.擁壁形状.平坦) * Math.Tan(β)
            If Z <= 0 Then
                Select Case ω
                    ' Exit on the flat: the outline matches level backfill and only λ(0) is set.
                    Case Is > ωe
                        楔面積.座標(idx).Xi = CSng(計算条件.擁壁形状.壁高 / Math.Tan(ω))
                        楔面積.座標(idx).Yi = 楔面積.座標(idx - 1).Yi
                        載荷幅.λ(0) = CSng(計算条件.擁壁形状.壁高 / Math.Tan(ω) + 計算条件.擁壁形状.壁高 * Math.Tan(α))
                        L = CSng(計算条件.擁壁形状.壁高 / Math.Sin(ω))                                                  '傾斜面積に対する長さ
                    ' Exit on the slope: λ(0) is the whole flat width and λ(1) the slope part from
                    ' the end of the flat to B, hence the − 平坦.
                    Case ωd To ωe
                        楔面積.座標(idx).Xi = 楔面積.座標(idx - 1).Xi + 計算条件.擁壁形状.平坦
                        楔面積.座標(idx).Yi = 楔面積.座標(idx - 1).Yi

                        idx += 1
                        bx = CSng(-(計算条件.擁壁形状.壁高 + dx) / (Math.Tan(β) - Math.Tan(ω)))
                        by = CSng(bx * Math.Tan(ω))
                        楔面積.座標(idx).Xi = bx
                        楔面積.座標(idx).Yi = by

                        載荷幅.λ(0) = 計算条件.擁壁形状.平坦
                        載荷幅.λ(1) = CSng(-(計算条件.擁壁形状.壁高 + dx) / (Math.Tan(β) - Math.Tan(ω)) + 計算条件.擁壁形状.壁高 * Math.Tan(α) - 計算条件.擁壁形状.平坦)
                        L = CSng(by / Math.Sin(ω))                  '傾斜面積に対する長さ
                    ' Exit beyond the crest: the outline follows flat, slope and plateau, and λ(2)
                    ' = end x − (平坦 + 盛高·盛Ｎ − 壁高·背Ｎ), the plateau width from the crest.
                    Case Is < ωd
                        楔面積.座標(idx).Xi = 楔面積.座標(idx - 1).Xi + 計算条件.擁壁形状.平坦
                        楔面積.座標(idx).Yi = 楔面積.座標(idx - 1).Yi

                        idx += 1
                        楔面積.座標(idx).Xi = 楔面積.座標(idx - 1).Xi + 計算条件.擁壁形状.盛高 * 計算条件.擁壁形状.盛Ｎ
                        楔面積.座標(idx).Yi = 楔面積.座標(idx - 1).Yi + 計算条件.擁壁形状.盛高

                        idx += 1
                        楔面積.座標(idx).Xi = CSng((計算条件.擁壁形状.壁高 + 計算条件.擁壁形状.盛高) / Math.Tan(ω))
                        楔面積.座標(idx).Yi = 楔面積.座標(idx - 1).Yi

                        載荷幅.λ(0) = 計算条件.擁壁形状.平坦
                        載荷幅.λ(1) = CSng(計算条件.擁壁形状.盛高 / Math.Tan(β))                                            '盛土荷重幅
                        載荷幅.λ(2) = CSng((計算条件.擁壁形状.壁高 + 計算条件.擁壁形状.盛高) / Math.Tan(ω) - 計算条件.擁壁形状.盛高 / Math.Tan(β) - (計算条件.擁壁形状.平坦 - 計算条件.擁壁形状.壁高 * Math.Tan(α)))   '後端荷重幅
                        L = CSng((計算条件.擁壁形状.壁高 + 計算条件.擁壁形状.盛高) / Math.Sin(ω))                  '傾斜面積に対する長さ
                End Select
            Else                                                  '宅地造成法第３条の場合
                ' Crack cases mirror the three bands above, each ending with a vertical drop of Z
                ' onto the slip line.
                Select Case ω
                    Case Is > ωe                                '平坦幅無視
                        楔面積.座標(idx).Xi = CSng((計算条件.擁壁形状.壁高 - Z) / Math.Tan(ω))
                        楔面積.座標(idx).Yi = 楔面積.座標(idx - 1).Yi

                        idx += 1
                        楔面積.座標(idx).Xi = 楔面積.座標(idx - 1).Xi
                        楔面積.座標(idx).Yi = 楔面積.座標(idx - 1).Yi - Z

                        載荷幅.λ(0) = CSng((計算条件.擁壁形状.壁高 - Z) / Math.Tan(ω) + 計算条件.擁壁形状.壁高 * Math.Tan(α))
                        L = CSng((計算条件.擁壁形状.壁高 - Z) / Math.Sin(ω))

                    Case ωd To ωe
                        楔面積.座標(idx).Xi = 楔面積.座標(idx - 1).Xi + 計算条件.擁壁形状.平坦
                        楔面積.座標(idx).Yi = 楔面積.座標(idx - 1).Yi

                        idx += 1
                        bx = CSng(-(計算条件.擁壁形状.壁高 + dx - Z) / (Math.Tan(β) - Math.Tan(ω)))
                        by = CSng(bx * Math.Tan(ω))

                        楔面積.座標(idx).Xi = bx
                        楔面積.座標(idx).Yi = by + Z

                        idx += 1
                        楔面積.座標(idx).Xi = bx
                        楔面積.座標(idx).Yi = by

                        載荷幅.λ(0) = 計算条件.擁壁形状.平坦
                        載荷幅.λ(1) = CSng(-(計算条件.擁壁形状.壁高 + dx - Z) / (Math.Tan(β) - Math.Tan(ω)) + 計算条件.擁壁形状.壁高 * Math.Tan(α) - 計算条件.擁壁形状.平坦)
                        L = CSng(by / Math.Sin(ω))                  '傾斜面積に対する長さ
                    Case Is < ωd
                        楔面積.座標(idx).Xi = 楔面積.座標(idx - 1).Xi + 計算条件.擁壁形状.平坦
                        楔面積.座標(idx).Yi = 楔面積.座標(idx - 1).Yi

                        idx += 1
                        楔面積.座標(idx).Xi = 楔面積.座標(idx - 1).Xi + 計算条件.擁壁形状.盛高 * 計算条件.擁壁形状.盛Ｎ
                        楔面積.座標(idx).Yi = 楔面積.座標(idx - 1).Yi + 計算条件.擁壁形状.盛高

                        idx += 1
                        楔面積.座標(idx).Xi = CSng((計算条件.擁壁形状.壁高 + 計算条件.擁壁形状.盛高 - Z) / Math.Tan(ω))
                        楔面積.座標(idx).Yi = 楔面積.座標(idx - 1).Yi

                        idx += 1
                        楔面積.座標(idx).Xi = 楔面積.座標(idx - 1).Xi
                        楔面積.座標(idx).Yi = 楔面積.座標(idx - 1).Yi - Z

                        載荷幅.λ(0) = 計算条件.擁壁形状.平坦
                        載荷幅.λ(1) = CSng(計算条件.擁壁形状.盛高 / Math.Tan(β))
                        載荷幅.λ(2) = CSng((計算条件.擁壁形状.壁高 + 計算条件.擁壁形状.盛高 - Z) / Math.Tan(ω) - 計算条件.擁壁形状.盛高 / Math.Tan(β) - (計算条件.擁壁形状.平坦 - 計算条件.擁壁形状.壁高 * Math.Tan(α)))
                        L = CSng((計算条件.擁壁形状.壁高 + 計算条件.擁壁形状.盛高 - Z) / Math.Sin(ω))
                End Select
            End If
        End If
        ' The slot after the last used point is reset to the origin so the area sum wraps round
        ' the polygon.
        idx += 1
        n = 0
        楔面積.座標(idx).Xi = 0
        楔面積.座標(idx).Yi = 0
        楔面積.ΣA = 0

        ' Shoelace sum with the terms swapped, A = (x[n+1]·y[n] − x[n]·y[n+1])/2, so an outline
        ' traced heel, back-face top, surface, then down the slip line to the heel gives a
        ' positive area. Each edge's share is kept in 座標(n).A.
        Do
            楔面積.座標(n).A = CSng(((楔面積.座標(n + 1).Xi * 楔面積.座標(n).Yi) - (楔面積.座標(n).Xi * 楔面積.座標(n + 1).Yi)) / 2)
            楔面積.ΣA += 楔面積.座標(n).A
            n += 1
        Loop Until n >= idx

        Return (楔面積.ΣA * 計算条件.裏込土.γ) + 載荷幅.λ(0) * 計算条件.上載荷重.qⅠ + 載荷幅.λ(1) * 計算条件.上載荷重.qⅡ + 載荷幅.λ(2) * 計算条件.上載荷重.qⅢ
    End Function
    ''' <summary>
    ''' Lists the trials around the peak in 土圧解析Table, shows the peak angle and thrust components,
    ''' and stores the earth pressure as load slot 1 for 荷重集計表示. Rows are appended; the table is not
    ''' cleared here.
    ''' </summary>
    Public Function 土圧解析表示(ByRef 計算条件 As Class1.計算条件, ByRef 計算結果 As Class1.計算結果) As Boolean
        Dim i As Short
        Dim Pai As Single                '円周率
        Dim ωamax As Single                 '最大土圧の時のω１角度（°）
        Dim Sistart, Siend As Short


        Pai = Math.PI                '円周率

        ωamax = CInt(計算結果.主働土圧.楔土圧(計算結果.主働土圧.MaxIdx).ω * (180 / Pai))          '最大土圧のω1°(整数)
        ' ωamax is the peak angle rounded to whole degrees. A peak more than 10° above φ starts
        ' the list 10 trials before it, otherwise at trial 0. Static φ 30° with the peak at 55°:
        ' MaxIdx 25, rows 15 to 34 show 45° to 64°.
        If (ωamax - 計算条件.裏込土.φ) > 10 Then
            Sistart = 計算結果.主働土圧.MaxIdx - 10
        Else
            Sistart = 0
        End If
        ' Near 90° the list ends at the trial shown as 90°. 土圧計算 computes up to it (in Single
        ' arithmetic sometimes one more), so every listed row is filled.
        If ωamax > 80 Then
            Siend = 計算結果.主働土圧.MaxIdx
            Do Until (CShort(計算結果.主働土圧.楔土圧(Siend).ω * (180 / Pai)) >= 90)
                Siend += 1
            Loop
            Siend += 1
        Else
            ' Otherwise the list stops 10 trials after the peak, Siend itself excluded.
            Siend = 計算結果.主働土圧.MaxIdx + 10
        End If
        i = Sistart
        Do Until (i >= Siend)                                                           ' ループ
            Form1.土圧解析Row = Form1.土圧解析Table.NewRow
            ' A failure filling a row beeps, shows the message and returns False; rows already
            ' added stay, and the labels and load slot 1 below are left as they were.
            Try
                With Form1
                    .土圧解析Row(0) = CShort(計算結果.主働土圧.楔土圧(i).ω * (180 / Pai))                      'ω1°
                    .土圧解析Row(1) = 計算結果.主働土圧.楔土圧(i).b(0)                                       'b1
                    .土圧解析Row(2) = 計算結果.主働土圧.楔土圧(i).b(1)                                       'b2
                    .土圧解析Row(3) = 計算結果.主働土圧.楔土圧(i).b(2)                                       'b3
                    .土圧解析Row(4) = 計算結果.主働土圧.楔土圧(i).l                                          '楔摩擦長
                    .土圧解析Row(5) = 計算結果.主働土圧.楔土圧(i).W                                          '楔重量
                    .土圧解析Row(6) = 計算結果.主働土圧.楔土圧(i).P                                          '楔土圧
                End With
            Catch ex As Exception
                Beep()
                MessageBox.Show(ex.Message)
                Return False
            End Try
            Form1.土圧解析Table.Rows.Add(Form1.土圧解析Row)
            i += 1
        Loop
        Form1.土圧解析DataGrdVw.DataSource = Form1.土圧解析Table

        ' CShort rounds the peak angle to the nearest whole degree, halves to even.
        Form1.ωamaxLbl.Text = CStr(CShort(計算結果.主働土圧.楔土圧(計算結果.主働土圧.MaxIdx).ω * (180 / Pai)))
        Form1.PamaxLbl.Text = Format(計算結果.主働土圧.楔土圧(計算結果.主働土圧.MaxIdx).P, "#,##0.000")
        Form1.PavLbl.Text = Format(計算結果.主働土圧.Pav, "#,##0.000")
        Form1.PahLbl.Text = Format(計算結果.主働土圧.Pah, "#,##0.000")

        計算結果.荷重集計.h(1).荷重 = "土圧"
        計算結果.荷重集計.h(1).V = 計算結果.主働土圧.Pav
        計算結果.荷重集計.h(1).H = 計算結果.主働土圧.Pah
        計算結果.荷重集計.h(1).X = 計算結果.主働土圧.Xa
        計算結果.荷重集計.h(1).Y = 計算結果.主働土圧.Ya
        計算結果.荷重集計.h(1).Vx = 計算結果.主働土圧.Pav * 計算結果.主働土圧.Xa
        計算結果.荷重集計.h(1).Hy = 計算結果.主働土圧.Pah * 計算結果.主働土圧.Ya
        Return True
    End Function
    ''' <summary>
    ''' Totals load slots 0 and 1 only, lists them with a Σ row that fills V, H, Vx and Hy but not X
    ''' or Y, then derives d = (ΣVx − ΣHy)/ΣV and e = B/2 − d rounded to 3 decimals. Example: ΣVx
    ''' 60, ΣHy 20, ΣV 80 and B 1.5 give d 0.5 and e 0.25.
    ''' </summary>
    Public Function 荷重集計表示(ByRef 計算条件 As Class1.計算条件, ByRef 計算結果 As Class1.計算結果) As Boolean
        Dim i As Short

        計算結果.荷重集計.ΣV = 0
        計算結果.荷重集計.ΣH = 0
        計算結果.荷重集計.ΣVx = 0
        計算結果.荷重集計.ΣHy = 0

        For i = 0 To 1
            計算結果.荷重集計.ΣV += 計算結果.荷重集計.h(i).V                                              'Σｖ
            計算結果.荷重集計.ΣH += 計算結果.荷重集計.h(i).H                                              'Σｈ
            計算結果.荷重集計.ΣVx += 計算結果.荷重集計.h(i).Vx
            計算結果.荷重集計.ΣHy += 計算結果.荷重集計.h(i).Hy
        Next
        For i = 0 To 1
            Form1.荷重集計Row = Form1.荷重集計Table.NewRow
            With Form1
                .荷重集計Row(0) = 計算結果.荷重集計.h(i).荷重
                .荷重集計Row(1) = 計算結果.荷重集計.h(i).V
                .荷重集計Row(2) = 計算結果.荷重集計.h(i).H
                .荷重集計Row(3) = 計算結果.荷重集計.h(i).X
                .荷重集計Row(4) = 計算結果.荷重集計.h(i).Y
                .荷重集計Row(5) = 計算結果.荷重集計.h(i).Vx
                .荷重集計Row(6) = 計算結果.荷重集計.h(i).Hy
            End With
            Form1.荷重集計Table.Rows.Add(Form1.荷重集計Row)
        Next
        Form1.荷重集計Row = Form1.荷重集計Table.NewRow
        With Form1
            .荷重集計Row(0) = "Σ"
            .荷重集計Row(1) = 計算結果.荷重集計.ΣV
            .荷重集計Row(2) = 計算結果.荷重集計.ΣH
            .荷重集計Row(5) = 計算結果.荷重集計.ΣVx
            .荷重集計Row(6) = 計算結果.荷重集計.ΣHy
        End With
        Form1.荷重集計Table.Rows.Add(Form1.荷重集計Row)

        Form1.荷重集計DataGrdVw.DataSource = Form1.荷重集計Table
        計算結果.荷重集計.d = (計算結果.荷重集計.ΣVx - 計算結果.荷重集計.ΣHy) / 計算結果.荷重集計.ΣV
        ' d and e feed 判定結果表示: e drives the overturning, sliding width and bearing checks there
        ' and d the triangular pressure case.
        Form1.合力作用位置Lbl.Text = Format(計算結果.荷重集計.d, "#,##0.000")
        計算結果.荷重集計.e = CSng(Math.Round(((計算条件.擁壁形状.底幅 / 2) - 計算結果.荷重集計.d), 3))
        Form1.偏心量Lbl.Text = Format(計算結果.荷重集計.e, "#,##0.000")
        Return True
    End Function
    ''' <summary>
    ''' Runs overturning, sliding and bearing checks in turn, each with limits picked by κh = 0,
    ''' colouring labels blue for ＯＫ and red for ＮＧ. It reads ΣV, ΣH, d and e left by 荷重集計表示, so
    ''' that must run first.
    ''' </summary>
    Public Function 判定結果表示(ByRef 計算条件 As Class1.計算条件, ByRef 計算結果 As Class1.計算結果) As Boolean
        計算結果.安定結果.e = 計算結果.荷重集計.e
        ' Overturning compares e with B/6 static or B/3 seismic; B 1.5 gives limits 0.25 and 0.5.
        If 計算条件.地震荷重.κh = 0 Then               '静止時
            Form1.転倒条件Lbl.Text = "偏心量e≦底盤幅Ｂ／６ならＯＫ"
            Form1.転倒許容式Lbl.Text = "B/6="
            If 計算結果.安定結果.e <= (計算条件.擁壁形状.底幅 / 6) Then
                Form1.偏心判定eLbl.ForeColor = Color.Blue
                Form1.偏心判定eLbl.Text = Format(計算結果.安定結果.e, "#,##0.000")
                Form1.転倒判定式Lbl.ForeColor = Color.Blue
                Form1.転倒判定式Lbl.Text = "≦"
                Form1.転倒許容値Lbl.ForeColor = Color.Blue
                Form1.転倒許容値Lbl.Text = Format((計算条件.擁壁形状.底幅 / 6), "#,##0.000")
                Form1.転倒判定Lbl.ForeColor = Color.Blue
                Form1.転倒判定Lbl.Text = "ＯＫ"
            Else
                Form1.偏心判定eLbl.ForeColor = Color.Red
                Form1.偏心判定eLbl.Text = Format(計算結果.安定結果.e, "#,##0.000")
                Form1.転倒判定式Lbl.ForeColor = Color.Red
                Form1.転倒判定式Lbl.Text = "＞"
                Form1.転倒許容値Lbl.ForeColor = Color.Red
                Form1.転倒許容値Lbl.Text = Format((計算条件.擁壁形状.底幅 / 6), "#,##0.000")
                Form1.転倒判定Lbl.ForeColor = Color.Red
                Form1.転倒判定Lbl.Text = "ＮＧ"
            End If
        Else
            Form1.転倒条件Lbl.Text = "偏心量e≦底盤幅Ｂ／３ならＯＫ"
            Form1.転倒許容式Lbl.Text = "B/3="
            If 計算結果.安定結果.e <= (計算条件.擁壁形状.底幅 / 3) Then
                Form1.偏心判定eLbl.ForeColor = Color.Blue
                Form1.偏心判定eLbl.Text = Format(計算結果.安定結果.e, "#,##0.000")
                Form1.転倒判定式Lbl.ForeColor = Color.Blue
                Form1.転倒判定式Lbl.Text = "≦"
                Form1.転倒許容値Lbl.ForeColor = Color.Blue
                Form1.転倒許容値Lbl.Text = Format((計算条件.擁壁形状.底幅 / 3), "#,##0.000")
                Form1.転倒判定Lbl.ForeColor = Color.Blue
                Form1.転倒判定Lbl.Text = "ＯＫ"

            Else
                Form1.偏心判定eLbl.ForeColor = Color.Red
                Form1.偏心判定eLbl.Text = Format(計算結果.安定結果.e, "#,##0.000")
                Form1.転倒判定式Lbl.ForeColor = Color.Red
                Form1.転倒判定式Lbl.Text = "＞"
                Form1.転倒許容値Lbl.ForeColor = Color.Red
                Form1.転倒許容値Lbl.Text = Format((計算条件.擁壁形状.底幅 / 3), "#,##0.000")
                Form1.転倒判定Lbl.ForeColor = Color.Red
                Form1.転倒判定Lbl.Text = "ＮＧ"
            End If
        End If
        ' 指針 = 0 takes cohesion over the full base B, and any other value uses the effective width
        ' B − 2|e|. Fs = (ΣV·μ + width·Cb)/ΣH, and it must reach 1.5 static and 1.2 seismic.
        If 計算条件.指針 = 0 Then
            計算結果.安定結果.Fs = ((計算結果.荷重集計.ΣV * 計算条件.支持地盤.μ) + 計算条件.擁壁形状.底幅 * 計算条件.支持地盤.Ｃb) / 計算結果.荷重集計.ΣH
        Else
            計算結果.安定結果.Be = 計算条件.擁壁形状.底幅 - (2 * Math.Abs(計算結果.安定結果.e))
            計算結果.安定結果.Fs = (計算結果.荷重集計.ΣV * 計算条件.支持地盤.μ + 計算結果.安定結果.Be * 計算条件.支持地盤.Ｃb) / 計算結果.荷重集計.ΣH
        End If
        ' Example Fs: ΣV 80, μ 0.5, Cb 0, ΣH 25 give 40/25 = 1.6, ＯＫ in both cases. The limit
        ' label is formatted from the same 1.5F or 1.2F as the test, so both must change together.
        If 計算条件.地震荷重.κh = 0 Then                '静止時
            Form1.滑動条件Lbl.Text = "滑動安全率Fs≧1.5ならＯＫ"
            If 計算結果.安定結果.Fs >= 1.5F Then
                Form1.滑動安全率Lbl.ForeColor = Color.Blue
                Form1.滑動安全率Lbl.Text = Format(計算結果.安定結果.Fs, "#,##0.000")
                Form1.滑動判定式Lbl.ForeColor = Color.Blue
                Form1.滑動判定式Lbl.Text = "≧"
                Form1.滑動許容値Lbl.ForeColor = Color.Blue
                Form1.滑動許容値Lbl.Text = Format(1.5F, "#,##0.000")
                Form1.滑動判定Lbl.ForeColor = Color.Blue
                Form1.滑動判定Lbl.Text = "ＯＫ"
            Else
                Form1.滑動安全率Lbl.ForeColor = Color.Red
                Form1.滑動安全率Lbl.Text = Format(計算結果.安定結果.Fs, "#,##0.000")
                Form1.滑動判定式Lbl.ForeColor = Color.Red
                Form1.滑動判定式Lbl.Text = "＜"
                Form1.滑動許容値Lbl.ForeColor = Color.Red
                Form1.滑動許容値Lbl.Text = Format(1.5F, "#,##0.000")
                Form1.滑動判定Lbl.ForeColor = Color.Red
                Form1.滑動判定Lbl.Text = "ＮＧ"
            End If
        Else
            Form1.滑動条件Lbl.Text = "滑動安全率Fs≧1.2ならＯＫ"
            If 計算結果.安定結果.Fs >= 1.2F Then
                Form1.滑動安全率Lbl.ForeColor = Color.Blue
                Form1.滑動安全率Lbl.Text = Format(計算結果.安定結果.Fs, "#,##0.000")
                Form1.滑動判定式Lbl.ForeColor = Color.Blue
                Form1.滑動判定式Lbl.Text = "≧"
                Form1.滑動許容値Lbl.ForeColor = Color.Blue
                Form1.滑動許容値Lbl.Text = Format(1.2F, "#,##0.000")
                Form1.滑動判定Lbl.ForeColor = Color.Blue
                Form1.滑動判定Lbl.Text = "ＯＫ"
            Else
                Form1.滑動安全率Lbl.ForeColor = Color.Red
                Form1.滑動安全率Lbl.Text = Format(計算結果.安定結果.Fs, "#,##0.000")
                Form1.滑動判定式Lbl.ForeColor = Color.Red
                Form1.滑動判定式Lbl.Text = "＜"
                Form1.滑動許容値Lbl.ForeColor = Color.Red
                Form1.滑動許容値Lbl.Text = Format(1.2F, "#,##0.000")
                Form1.滑動判定Lbl.ForeColor = Color.Red
                Form1.滑動判定Lbl.Text = "ＮＧ"
            End If
        End If
        ' Within B/6 the whole base is compressed: ΣV 80, B 1.5, e 0.125 give ΣV/B 53.33 and 6e/B
        ' 0.5, so q1 80 and q2 26.67; at e = B/6 q2 reaches 0 and q1 = 2ΣV/B.
        If Math.Abs(計算結果.安定結果.e) <= 計算条件.擁壁形状.底幅 / 6 Then
            計算結果.安定結果.q1 = (計算結果.荷重集計.ΣV / 計算条件.擁壁形状.底幅) * (1 + (6 * 計算結果.安定結果.e / 計算条件.擁壁形状.底幅)) '( +符号）
            計算結果.安定結果.q2 = (計算結果.荷重集計.ΣV / 計算条件.擁壁形状.底幅) * (1 - (6 * 計算結果.安定結果.e / 計算条件.擁壁形状.底幅)) '（-符号）
        ElseIf Math.Abs(計算結果.安定結果.e) <= 計算条件.擁壁形状.底幅 / 3 Then           '反力が三角形分布と仮定して求める。
            ' Triangular pressure: q = 2ΣV/(3d), with d from the loaded edge: the toe, or B − d from
            ' the heel when e < 0. At e = B/3 we have d = B/6, and this equals
            ' 4ΣV/B, so it meets the next case without a jump. B = 1.5 and ΣV = 80 give 213.33
            ' either way.
            If 計算結果.安定結果.e > 0 Then
                計算結果.安定結果.q1 = ((2 * 計算結果.荷重集計.ΣV) / (3 * 計算結果.荷重集計.d))         '( +符号）
                計算結果.安定結果.q2 = 0
            Else
                計算結果.安定結果.q1 = 0
                計算結果.安定結果.q2 = ((2 * 計算結果.荷重集計.ΣV) / (3 * (計算条件.擁壁形状.底幅 - 計算結果.荷重集計.d)))         '（-符号）
            End If
        Else                                            '踵先の反力は０とする。
            ' Beyond B/3 the loaded edge is held at 4ΣV/B, the triangular value at e = B/3, and
            ' the other edge gets 0.
            If 計算結果.安定結果.e > 0 Then
                計算結果.安定結果.q1 = (4 * 計算結果.荷重集計.ΣV) / 計算条件.擁壁形状.底幅     'ΣV
                計算結果.安定結果.q2 = 0
            Else
                計算結果.安定結果.q1 = 0
                計算結果.安定結果.q2 = (4 * 計算結果.荷重集計.ΣV) / 計算条件.擁壁形状.底幅
            End If
        End If
        ' Bearing passes only when both q1 and q2 are within qa static or 1.5·qa seismic; on ＮＧ
        ' both rows turn red while each shows its own ≦ or ＞.
        If 計算条件.地震荷重.κh = 0 Then                '静止時
            Form1.支持力条件Lbl.Text = "地盤反力q1及びq2≦許容支持力qaならＯＫ"
            Form1.支持許容式q1Lbl.Text = "qa="
            Form1.支持許容式q2Lbl.Text = "qa="
            If 計算結果.安定結果.q1 <= 計算条件.支持地盤.ｑａ And 計算結果.安定結果.q2 <= 計算条件.支持地盤.ｑａ Then
                Form1.反力q1Lbl.ForeColor = Color.Blue
                Form1.反力q1Lbl.Text = Format(計算結果.安定結果.q1, "#,##0.000")
                Form1.反力q1判定式Lbl.ForeColor = Color.Blue
                Form1.反力q1判定式Lbl.Text = "≦"
                Form1.反力許容値q1Lbl.ForeColor = Color.Blue
                Form1.反力許容値q1Lbl.Text = Format(計算条件.支持地盤.ｑａ, "#,##0.000")
                Form1.反力q2Lbl.ForeColor = Color.Blue
                Form1.反力q2Lbl.Text = Format(計算結果.安定結果.q2, "#,##0.000")
                Form1.反力q2判定式Lbl.ForeColor = Color.Blue
                Form1.反力q2判定式Lbl.Text = "≦"
                Form1.反力許容値q2Lbl.ForeColor = Color.Blue
                Form1.反力許容値q2Lbl.Text = Format(計算条件.支持地盤.ｑａ, "#,##0.000")
                Form1.反力判定Lbl.ForeColor = Color.Blue
                Form1.反力判定Lbl.Text = "ＯＫ"
            Else
                Form1.反力q1Lbl.ForeColor = Color.Red
                Form1.反力q1Lbl.Text = Format(計算結果.安定結果.q1, "#,##0.000")
                Form1.反力q1判定式Lbl.ForeColor = Color.Red
                If 計算結果.安定結果.q1 <= 計算条件.支持地盤.ｑａ Then
                    Form1.反力q1判定式Lbl.Text = "≦"
                Else
                    Form1.反力q1判定式Lbl.Text = "＞"
                End If
                Form1.反力許容値q1Lbl.ForeColor = Color.Red
                Form1.反力許容値q1Lbl.Text = Format(計算条件.支持地盤.ｑａ, "#,##0.000")
                Form1.反力q2Lbl.ForeColor = Color.Red
                Form1.反力q2Lbl.Text = Format(計算結果.安定結果.q2, "#,##0.000")
                Form1.反力q2判定式Lbl.ForeColor = Color.Red
                If 計算結果.安定結果.q2 <= 計算条件.支持地盤.ｑａ Then
                    Form1.反力q2判定式Lbl.Text = "≦"
                Else
                    Form1.反力q2判定式Lbl.Text = "＞"
                End If
                Form1.反力許容値q2Lbl.ForeColor = Color.Red
                Form1.反力許容値q2Lbl.Text = Format(計算条件.支持地盤.ｑａ, "#,##0.000")
                Form1.反力判定Lbl.ForeColor = Color.Red
                Form1.反力判定Lbl.Text = "ＮＧ"
            End If
        Else
            Form1.支持力条件Lbl.Text = "地盤反力q1及びq2≦許容支持力qa×1.5ならＯＫ"
            Form1.支持許容式q1Lbl.Text = "qa×1.5="
            Form1.支持許容式q2Lbl.Text = "qa×1.5="
            If 計算結果.安定結果.q1 <= 計算条件.支持地盤.ｑａ * 1.5 And 計算結果.安定結果.q2 <= 計算条件.支持地盤.ｑａ * 1.5 Then
                Form1.反力q1Lbl.ForeColor = Color.Blue
                Form1.反力q1Lbl.Text = Format(計算結果.安定結果.q1, "#,##0.000")
                Form1.反力q1判定式Lbl.ForeColor = Color.Blue
                Form1.反力q1判定式Lbl.Text = "≦"
                Form1.反力許容値q1Lbl.ForeColor = Color.Blue
                Form1.反力許容値q1Lbl.Text = Format((計算条件.支持地盤.ｑａ * 1.5), "#,##0.000")
                Form1.反力q2Lbl.ForeColor = Color.Blue
                Form1.反力q2Lbl.Text = Format(計算結果.安定結果.q2, "#,##0.000")
                Form1.反力q2判定式Lbl.ForeColor = Color.Blue
                Form1.反力q2判定式Lbl.Text = "≦"
                Form1.反力許容値q2Lbl.ForeColor = Color.Blue
                Form1.反力許容値q2Lbl.Text = Format((計算条件.支持地盤.ｑａ * 1.5), "#,##0.000")
                Form1.反力判定Lbl.ForeColor = Color.Blue
                Form1.反力判定Lbl.Text = "ＯＫ"
            Else
                Form1.反力q1Lbl.ForeColor = Color.Red
                Form1.反力q1Lbl.Text = Format(計算結果.安定結果.q1, "#,##0.000")
                Form1.反力q1判定式Lbl.ForeColor = Color.Red
                If 計算結果.安定結果.q1 <= 計算条件.支持地盤.ｑａ * 1.5 Then
                    Form1.反力q1判定式Lbl.Text = "≦"
                Else
                    Form1.反力q1判定式Lbl.Text = "＞"
                End If
                Form1.反力許容値q1Lbl.ForeColor = Color.Red
                Form1.反力許容値q1Lbl.Text = Format((計算条件.支持地盤.ｑａ * 1.5), "#,##0.000")
                Form1.反力q2Lbl.ForeColor = Color.Red
                Form1.反力q2Lbl.Text = Format(計算結果.安定結果.q2, "#,##0.000")
                Form1.反力q2判定式Lbl.ForeColor = Color.Red
                If 計算結果.安定結果.q2 <= 計算条件.支持地盤.ｑａ * 1.5 Then
                    Form1.反力q2判定式Lbl.Text = "≦"
                Else
                    Form1.反力q2判定式Lbl.Text = "＞"
                End If
                Form1.反力許容値q2Lbl.ForeColor = Color.Red
                Form1.反力許容値q2Lbl.Text = Format((計算条件.支持地盤.ｑａ * 1.5), "#,##0.000")
                Form1.反力判定Lbl.ForeColor = Color.Red
                Form1.反力判定Lbl.Text = "ＮＧ"
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Rebuilds the two loads for the stress check with X measured from the base centre, X − B/2,
    ''' so Vx becomes a moment about the centre; Y and H are taken unchanged. It reads 自重 and 主働土圧
    ''' directly, so it needs 自重計算 and 土圧計算 first. Example: Xc 0.875 with B 1.5 gives X 0.125.
    ''' </summary>
    Public Function 応力荷重集計処理(ByRef 計算条件 As Class1.計算条件, ByRef 計算結果 As Class1.計算結果) As Boolean
        ' Reallocating drops earlier entries; only slots 0 and 1 are filled here.
        ReDim 計算結果.応力荷重集計.h(2)

        計算結果.応力荷重集計.h(0).荷重 = "自重"
        計算結果.応力荷重集計.h(0).V = 計算結果.自重.Wc
        計算結果.応力荷重集計.h(0).H = 計算結果.自重.Hc
        計算結果.応力荷重集計.h(0).X = 計算結果.自重.Xc - 計算条件.擁壁形状.底幅 / 2
        計算結果.応力荷重集計.h(0).Y = 計算結果.自重.Yc
        計算結果.応力荷重集計.h(0).Vx = 計算結果.応力荷重集計.h(0).V * 計算結果.応力荷重集計.h(0).X
        計算結果.応力荷重集計.h(0).Hy = 計算結果.応力荷重集計.h(0).H * 計算結果.応力荷重集計.h(0).Y
        '
        計算結果.応力荷重集計.h(1).荷重 = "土圧"
        計算結果.応力荷重集計.h(1).V = 計算結果.主働土圧.Pav
        計算結果.応力荷重集計.h(1).H = 計算結果.主働土圧.Pah
        計算結果.応力荷重集計.h(1).X = 計算結果.主働土圧.Xa - 計算条件.擁壁形状.底幅 / 2
        計算結果.応力荷重集計.h(1).Y = 計算結果.主働土圧.Ya
        計算結果.応力荷重集計.h(1).Vx = 計算結果.応力荷重集計.h(1).V * 計算結果.応力荷重集計.h(1).X
        計算結果.応力荷重集計.h(1).Hy = 計算結果.応力荷重集計.h(1).H * 計算結果.応力荷重集計.h(1).Y

        Return True
    End Function
    ''' <summary>
    ''' Totals and lists the two stress loads, then works on a 1000 mm wide strip of the base: N and
    ''' S are ΣV and ΣH × 1000, e = (ΣHy − ΣVx)/ΣV × 1000 is the eccentricity from the centre in mm,
    ''' with the opposite sign order to 荷重集計表示, and M = N·e. N, S, M and Sh are rounded to whole
    ''' numbers by CInt.
    ''' </summary>
    Public Function 応力荷重表示処理(ByRef 計算条件 As Class1.計算条件, ByRef 計算結果 As Class1.計算結果) As Boolean
        Dim i As Short
        Dim φa1, φb1 As Single

        i = 0
        計算結果.応力荷重集計.ΣV = 0
        計算結果.応力荷重集計.ΣH = 0
        計算結果.応力荷重集計.ΣVx = 0
        計算結果.応力荷重集計.ΣHy = 0

        Do Until i >= 2
            計算結果.応力荷重集計.ΣV += 計算結果.応力荷重集計.h(i).V                                              'Σｖ
            計算結果.応力荷重集計.ΣH += 計算結果.応力荷重集計.h(i).H                                              'Σｈ
            計算結果.応力荷重集計.ΣVx += 計算結果.応力荷重集計.h(i).Vx
            計算結果.応力荷重集計.ΣHy += 計算結果.応力荷重集計.h(i).Hy
            i += 1
        Loop
        i = 0
        Do Until i >= 2
            Form1.応力荷重集計Row = Form1.応力荷重集計Table.NewRow
            With Form1
                .応力荷重集計Row(0) = 計算結果.応力荷重集計.h(i).荷重
                .応力荷重集計Row(1) = 計算結果.応力荷重集計.h(i).V
                .応力荷重集計Row(2) = 計算結果.応力荷重集計.h(i).H
                .応力荷重集計Row(3) = 計算結果.応力荷重集計.h(i).X
                .応力荷重集計Row(4) = 計算結果.応力荷重集計.h(i).Y
                .応力荷重集計Row(5) = 計算結果.応力荷重集計.h(i).Vx
                .応力荷重集計Row(6) = 計算結果.応力荷重集計.h(i).Hy
            End With
            Form1.応力荷重集計Table.Rows.Add(Form1.応力荷重集計Row)
            i += 1
        Loop

        Form1.応力荷重集計Row = Form1.応力荷重集計Table.NewRow
        With Form1
            .応力荷重集計Row(0) = "Σ"
            .応力荷重集計Row(1) = 計算結果.応力荷重集計.ΣV
            .応力荷重集計Row(2) = 計算結果.応力荷重集計.ΣH
            .応力荷重集計Row(5) = 計算結果.応力荷重集計.ΣVx
            .応力荷重集計Row(6) = 計算結果.応力荷重集計.ΣHy
        End With
        Form1.応力荷重集計Table.Rows.Add(Form1.応力荷重集計Row)
        Form1.応力荷重集計DataGrdVw.DataSource = Form1.応力荷重集計Table

        φa1 = Math.Atan(計算条件.擁壁形状.前Ｎ / 1)             '前面角度の算定（ラジアン）
        φb1 = Math.Atan(計算条件.擁壁形状.背Ｎ / 1)             '背面角度の算定（ラジアン）

        計算結果.応力荷重集計.e = CSng(((計算結果.応力荷重集計.ΣHy - 計算結果.応力荷重集計.ΣVx) / 計算結果.応力荷重集計.ΣV * 1000.0))
        計算結果.壁応力度.N = CInt(計算結果.応力荷重集計.ΣV * 1000.0)
        計算結果.壁応力度.S = CInt(計算結果.応力荷重集計.ΣH * 1000.0)
        計算結果.壁応力度.M = CInt(計算結果.壁応力度.N * 計算結果.応力荷重集計.e)
        ' Example: B 1.5 gives h 1500, b·h 1.5e6 and Z 3.75e8; N 80000 and e 100 give M 8,000,000,
        ' so σc1 ≈ 0.0533 + 0.0213 = 0.0747 and σc2 ≈ 0.0320.
        Dim b As Single = 1000                '幅(mm)
        Dim h As Single = CSng((計算条件.擁壁形状.底幅 * 1000.0))                '高さ
        ' Sh below lowers S by M/h·(前Ｎ + 背Ｎ), since tan of each atan gives the batter back; with M
        ' 8e6, h 1500, batters summing to 0.3 and S 30000, Sh = 28400 and τm ≈ 0.0189.
        Dim Ｚ As Double = b * Math.Pow(h, 2) / 6          '断面係数
        計算結果.壁応力度.Sh = CInt(計算結果.壁応力度.S - (計算結果.壁応力度.M / h * (Math.Tan(φa1) + Math.Tan(φb1))))
        計算結果.壁応力度.σc1 = CSng((計算結果.壁応力度.N / (b * h)) + (計算結果.壁応力度.M / Ｚ))
        計算結果.壁応力度.σc2 = CSng((計算結果.壁応力度.N / (b * h)) - (計算結果.壁応力度.M / Ｚ))
        計算結果.壁応力度.τm = (計算結果.壁応力度.Sh / (b * h))

        ' N, M and Sh show no decimals and e shows one.
        Form1.軸方向力Lbl.Text = Format(計算結果.壁応力度.N, "#,##0")
        Form1.軸力作用点eLbl.Text = Format(計算結果.応力荷重集計.e, "#,##0.0")
        Form1.曲げモーメントLbl.Text = Format(計算結果.壁応力度.M, "#,##0")
        Form1.せん断力Lbl.Text = Format(計算結果.壁応力度.Sh, "#,##0")
        Return True
    End Function
    ''' <summary>
    ''' Checks σc1, σc2 and τm from 応力荷重表示処理 against allowances from σck: compression σck/4 capped
    ''' at 5.5, a negative edge stress by its magnitude against tension σck/80, shear σck/100 +
    ''' 0.15. Seismic multiplies only the normal-stress allowances by 1.5. σck 18 gives 4.5, 0.225
    ''' and 0.33; σck 24 caps compression at 5.5.
    ''' </summary>
    Public Function 応力判定結果表示(ByRef 計算条件 As Class1.計算条件, ByRef 計算結果 As Class1.計算結果) As Boolean
        Dim σca1, σca2 As Single        '許容応力度
        Dim σc1, σc2 As Single

        Dim σca As Single = 計算条件.Con.σck / 4
        If σca > 5.5 Then
            σca = 5.5
        End If
        '
        '本来が引張り応力度の発生させるべきでない荷重条件であることから、圧縮、引張りの長期の許容値に差をつけてはいけない。
        If 計算結果.壁応力度.σc1 >= 0 Then
            σc1 = 計算結果.壁応力度.σc1
            Form1.σc1名Lbl.Text = "σc1="
            σca1 = σca
            Form1.σc1a名Lbl.Text = "許容圧縮応力度:σca="
        Else
            σc1 = Math.Abs(計算結果.壁応力度.σc1)
            σca1 = 計算条件.Con.σck / 80
            Form1.σc1a名Lbl.Text = "許容引張応力度:σta="
        End If
        If 計算結果.壁応力度.σc2 >= 0 Then
            σc2 = 計算結果.壁応力度.σc2
            Form1.σc2名Lbl.Text = "σc2="
            σca2 = σca
            Form1.σc2a名Lbl.Text = "許容圧縮応力度:σca="
        Else
            σc2 = Math.Abs(計算結果.壁応力度.σc2)
            σca2 = 計算条件.Con.σck / 80
            Form1.σc2a名Lbl.Text = "許容引張応力度:σta="
        End If
        Dim τma As Single = CSng(計算条件.Con.σck / 100 + 0.15)
        Form1.τa名Lbl.Text = "許容せん断応力度:τa="

        ' Each of σc1, σc2 and τm is judged on its own, so one can show ＯＫ while another shows ＮＧ.
        If 計算条件.地震荷重.κh = 0 Then                '静止時
            If σc1 <= σca1 Then
                Form1.σc1Lbl.ForeColor = Color.Blue
                Form1.σc1Lbl.Text = Format(σc1, "#,##0.000")
                Form1.σc1判定式Lbl.ForeColor = Color.Blue
                Form1.σc1判定式Lbl.Text = "≦"
                Form1.σc1aLbl.ForeColor = Color.Blue
                Form1.σc1aLbl.Text = Format(σca1, "#,##0.000")
                Form1.σc1判定Lbl.ForeColor = Color.Blue
                Form1.σc1判定Lbl.Text = "ＯＫ"
            Else
                Form1.σc1Lbl.ForeColor = Color.Red
                Form1.σc1Lbl.Text = Format(σc1, "#,##0.000")
                Form1.σc1判定式Lbl.ForeColor = Color.Red
                Form1.σc1判定式Lbl.Text = "＞"
                Form1.σc1aLbl.ForeColor = Color.Red
                Form1.σc1aLbl.Text = Format(σca1, "#,##0.000")
                Form1.σc1判定Lbl.ForeColor = Color.Red
                Form1.σc1判定Lbl.Text = "ＮＧ"
            End If
            If σc2 <= σca2 Then
                Form1.σc2Lbl.ForeColor = Color.Blue
                Form1.σc2Lbl.Text = Format(σc2, "#,##0.000")
                Form1.σc2判定式Lbl.ForeColor = Color.Blue
                Form1.σc2判定式Lbl.Text = "≦"
                Form1.σc2aLbl.ForeColor = Color.Blue
                Form1.σc2aLbl.Text = Format(σca2, "#,##0.000")
                Form1.σc2判定Lbl.ForeColor = Color.Blue
                Form1.σc2判定Lbl.Text = "ＯＫ"
            Else
                Form1.σc2Lbl.ForeColor = Color.Red
                Form1.σc2Lbl.Text = Format(σc2, "#,##0.000")
                Form1.σc2判定式Lbl.ForeColor = Color.Red
                Form1.σc2判定式Lbl.Text = "＞"
                Form1.σc2aLbl.ForeColor = Color.Red
                Form1.σc2aLbl.Text = Format(σca2, "#,##0.000")
                Form1.σc2判定Lbl.ForeColor = Color.Red
                Form1.σc2判定Lbl.Text = "ＮＧ"
            End If
            If 計算結果.壁応力度.τm <= τma Then
                Form1.τmLbl.ForeColor = Color.Blue
                Form1.τmLbl.Text = Format(計算結果.壁応力度.τm, "#,##0.000")
                Form1.τm判定式Lbl.ForeColor = Color.Blue
                Form1.τm判定式Lbl.Text = "≦"
                Form1.τaLbl.ForeColor = Color.Blue
                Form1.τaLbl.Text = Format(τma, "#,##0.000")
                Form1.τm判定Lbl.ForeColor = Color.Blue
                Form1.τm判定Lbl.Text = "ＯＫ"
            Else
                Form1.τmLbl.ForeColor = Color.Red
                Form1.τmLbl.Text = Format(計算結果.壁応力度.τm, "#,##0.000")
                Form1.τm判定式Lbl.ForeColor = Color.Red
                Form1.τm判定式Lbl.Text = "＞"
                Form1.τaLbl.ForeColor = Color.Red
                Form1.τaLbl.Text = Format(τma, "#,##0.000")
                Form1.τm判定Lbl.ForeColor = Color.Red
                Form1.τm判定Lbl.Text = "ＮＧ"
            End If
        Else
            '1リブ側の応力度の照査
            If σc1 <= σca1 * 1.5F Then '地震時の場合
                ' The seismic allowance shown is σca1·1.5 computed again for the label, matching
                ' the test above it.
                Form1.σc1Lbl.ForeColor = Color.Blue
                Form1.σc1Lbl.Text = Format(σc1, "#,##0.000")
                Form1.σc1判定式Lbl.ForeColor = Color.Blue
                Form1.σc1判定式Lbl.Text = "≦"
                Form1.σc1aLbl.ForeColor = Color.Blue
                Form1.σc1aLbl.Text = Format(σca1 * 1.5F, "#,##0.000")
                Form1.σc1判定Lbl.ForeColor = Color.Blue
                Form1.σc1判定Lbl.Text = "ＯＫ"
            Else
                Form1.σc1Lbl.ForeColor = Color.Red
                Form1.σc1Lbl.Text = Format(σc1, "#,##0.000")
                Form1.σc1判定式Lbl.ForeColor = Color.Red
                Form1.σc1判定式Lbl.Text = "＞"
                Form1.σc1aLbl.ForeColor = Color.Red
                Form1.σc1aLbl.Text = Format(σca1 * 1.5F, "#,##0.000")
                Form1.σc1判定Lbl.ForeColor = Color.Red
                Form1.σc1判定Lbl.Text = "ＮＧ"
            End If
            '2リブ側の応力度の照査
            If σc2 <= σca2 * 1.5F Then
                Form1.σc2Lbl.ForeColor = Color.Blue
                Form1.σc2Lbl.Text = Format(σc2, "#,##0.000")
                Form1.σc2判定式Lbl.ForeColor = Color.Blue
                Form1.σc2判定式Lbl.Text = "≦"
                Form1.σc2aLbl.ForeColor = Color.Blue
                Form1.σc2aLbl.Text = Format(σca2 * 1.5F, "#,##0.000")
                Form1.σc2判定Lbl.ForeColor = Color.Blue
                Form1.σc2判定Lbl.Text = "ＯＫ"
            Else
                Form1.σc2Lbl.ForeColor = Color.Red
                Form1.σc2Lbl.Text = Format(σc2, "#,##0.000")
                Form1.σc2判定式Lbl.ForeColor = Color.Red
                Form1.σc2判定式Lbl.Text = "＞"
                Form1.σc2aLbl.ForeColor = Color.Red
                Form1.σc2aLbl.Text = Format(σca2 * 1.5F, "#,##0.000")
                Form1.σc2判定Lbl.ForeColor = Color.Red
                Form1.σc2判定Lbl.Text = "ＮＧ"
            End If
            If 計算結果.壁応力度.τm <= τma Then
                Form1.τmLbl.ForeColor = Color.Blue
                Form1.τmLbl.Text = Format(計算結果.壁応力度.τm, "#,##0.000")
                Form1.τm判定式Lbl.ForeColor = Color.Blue
                Form1.τm判定式Lbl.Text = "≦"
                Form1.τaLbl.ForeColor = Color.Blue
                Form1.τaLbl.Text = Format(τma, "#,##0.000")
                Form1.τm判定Lbl.ForeColor = Color.Blue
                Form1.τm判定Lbl.Text = "ＯＫ"
            Else
                Form1.τmLbl.ForeColor = Color.Red
                Form1.τmLbl.Text = Format(計算結果.壁応力度.τm, "#,##0.000")
                Form1.τm判定式Lbl.ForeColor = Color.Red
                Form1.τm判定式Lbl.Text = "＞"
                Form1.τaLbl.ForeColor = Color.Red
                Form1.τaLbl.Text = Format(τma, "#,##0.000")
                Form1.τm判定Lbl.ForeColor = Color.Red
                Form1.τm判定Lbl.Text = "ＮＧ"
            End If
        End If
        Return True
    End Function
End Module
