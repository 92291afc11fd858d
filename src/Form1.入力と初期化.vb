' Copies the retaining-wall design inputs from the form's controls into the shared 計算条件 settings,
' and resets the input controls and the result display. DataSet checks the fields in a fixed order
' and stops at the first problem, showing a message and moving focus to the offending control. It
' returns True only after every field has been stored. Fields stored before a failure keep their
' new values in 計算条件. フォーム初期化 restores inputs to defaults and/or blanks the result labels and
' tables, depending on its two flags. Dispose releases the designer components before the base
' form is disposed.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '解析結果用データ表の定義
    Public 土圧解析Table As DataTable
    Public 土圧解析Row As DataRow
    '解析対象の定義

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents 躯体重心YcLbl As System.Windows.Forms.Label
    Friend WithEvents 慣性力Lbl As System.Windows.Forms.Label

    ''' <summary>
    ''' A failing check leaves through Exit Function without setting a result, so the Boolean
    ''' default False is returned. Fields written before that point stay updated, so a caller should
    ''' read 計算条件 only after a True result.
    ''' </summary>
    Private Function DataSet() As Boolean
        ' A blank wall name is not an error; it is replaced with a fixed placeholder name.
        If 擁壁名TxtBox.Text <> "" Then
            計算条件.擁壁名称 = 擁壁名TxtBox.Text
        Else
            計算条件.擁壁名称 = "名称未設定擁壁"
        End If
        '入力チェック
        If 土種別CmbBox.SelectedItem = "" Then
            ' With no selection, SelectedItem is Nothing, and VB's string comparison treats
            ' Nothing as equal to "", so this catches a missing choice. When a choice is made, the
            ' index is stored rather than the item text, so the order of items in the combo box
            ' matters.
            MsgBox("裏込め土の土種別が選択されていません。", vbExclamation)
            土種別CmbBox.Focus()
            ' Returns False to the caller. No later field is read.
            Exit Function
        Else
            計算条件.裏込土.種別 = 土種別CmbBox.SelectedIndex
        End If
        If 土質名TxtBox.Text = "" Then
            MsgBox("裏込め土の土質名称が入力されていません。", vbExclamation)
            土質名TxtBox.Focus()
            Exit Function
        Else
            計算条件.裏込土.土質名 = 土質名TxtBox.Text
        End If
        If γTxtBox.Text = "" Then
            MsgBox("土の単位体積重量が入力されていません。", vbExclamation)
            γTxtBox.Focus()
            Exit Function
        Else
            ' Only emptiness and sign are checked, so zero passes. For example, "0" is stored as 0
            ' and "-1" is rejected.
            If CSng(γTxtBox.Text) < 0 Then
                MsgBox("土の単位体積重量が負の数になっています。", vbExclamation)
                γTxtBox.Focus()
                Exit Function
            Else
                計算条件.裏込土.γ = CSng(γTxtBox.Text)
            End If
        End If
        If φTxtBox.Text = "" Then
            MsgBox("せん断抵抗角が入力されていません。", vbExclamation)
            φTxtBox.Focus()
            Exit Function
        Else
            If CSng(φTxtBox.Text) < 0 Then
                MsgBox("せん断抵抗角が負の数になっています。", vbExclamation)
                φTxtBox.Focus()
                Exit Function
            Else
                計算条件.裏込土.φ = CSng(φTxtBox.Text)
            End If
        End If
        ' Cohesion is optional, unlike unit weight and friction angle. A blank box stores 0
        ' instead of raising a message.
        If ＣTxtBox.Text = "" Then
            計算条件.裏込土.ｃ = 0
        Else
            If CSng(ＣTxtBox.Text) < 0 Then
                MsgBox("粘着力が負の数になっています。", vbExclamation)
                ＣTxtBox.Focus()
                Exit Function
            Else
                計算条件.裏込土.ｃ = CSng(ＣTxtBox.Text)
            End If
        End If
        ' The supporting-ground type is read the same way as the backfill type: the selected index
        ' is stored, and a missing selection stops the function.
        If 地土種別CmbBox.SelectedItem = "" Then
            MsgBox("支持地盤の土種別が選択されていません。", vbExclamation)
            地土種別CmbBox.Focus()
            Exit Function
        Else
            計算条件.支持地盤.種別 = 地土種別CmbBox.SelectedIndex
        End If
        If 地土質名TxtBox.Text = "" Then
            MsgBox("支持地盤の土質名称が入力されていません。", vbExclamation)
            地土質名TxtBox.Focus()
            Exit Function
        Else
            計算条件.支持地盤.土質名 = 地土質名TxtBox.Text
        End If
        If ｑａTxtBox.Text = "" Then
            MsgBox("許容支持力が入力されていません。", vbExclamation)
            ｑａTxtBox.Focus()
            Exit Function
        Else
            If CSng(ｑａTxtBox.Text) < 0 Then
                MsgBox("許容支持力が負の数になっています。", vbExclamation)
                ｑａTxtBox.Focus()
                Exit Function
            Else
                計算条件.支持地盤.ｑａ = CSng(ｑａTxtBox.Text)
            End If
        End If
        If μTxtBox.Text = "" Then
            MsgBox("摩擦係数が入力されていません。", vbExclamation)
            μTxtBox.Focus()
            Exit Function
        Else
            If CSng(μTxtBox.Text) < 0 Then
                MsgBox("摩擦係数が負の数になっています。", vbExclamation)
                μTxtBox.Focus()
                Exit Function
            Else
                計算条件.支持地盤.μ = CSng(μTxtBox.Text)
            End If
        End If
        ' Adhesion is optional like cohesion: blank means 0, and only negative values are refused.
        If ＣbTxtBox.Text = "" Then
            計算条件.支持地盤.Ｃb = 0
        Else
            If CSng(ＣbTxtBox.Text) < 0 Then
                MsgBox("付着力が負の数になっています。", vbExclamation)
                ＣbTxtBox.Focus()
                Exit Function
            Else
                計算条件.支持地盤.Ｃb = CSng(ＣbTxtBox.Text)
            End If
        End If
        ' All three seismic selections are stored as indexes. Each one must be chosen before the
        ' seismic coefficient is read.
        If 地震規模CmbBox.SelectedItem = "" Then
            MsgBox("地震規模が選択されていません。", vbExclamation)
            地震規模CmbBox.Focus()
            Exit Function
        Else
            計算条件.地震荷重.地震規模 = 地震規模CmbBox.SelectedIndex
        End If
        If 地盤種別CmbBox.SelectedItem = "" Then
            MsgBox("地盤種別が選択されていません。", vbExclamation)
            地盤種別CmbBox.Focus()
            Exit Function
        Else
            計算条件.地震荷重.地盤種別 = 地盤種別CmbBox.SelectedIndex
        End If
        If 地域区分CmbBox.SelectedItem = "" Then
            MsgBox("地域区分が選択されていません。", vbExclamation)
            地域区分CmbBox.Focus()
            Exit Function
        Else
            計算条件.地震荷重.地域区分 = 地域区分CmbBox.SelectedIndex
        End If
        ' The design horizontal seismic coefficient has no emptiness test, only a sign test. Zero
        ' is accepted as a valid value.
        If CSng(水平震度TxtBox.Text) < 0 Then
            MsgBox("設計水平震度が０未満になっています。", vbExclamation)
            地域区分CmbBox.Focus()   '簡便的にフォーカスを移しているがこれでいいのかな？？
            Exit Function
        Else
            計算条件.地震荷重.κh = CSng(水平震度TxtBox.Text)
        End If
        ' The wall geometry fields follow the same pattern: each is required, and each must not be
        ' negative.
        If 天幅TxtBox.Text = "" Then
            MsgBox("天端幅が入力されていません。", vbExclamation)
            天幅TxtBox.Focus()
            Exit Function
        Else
            If CSng(天幅TxtBox.Text) < 0 Then
                MsgBox("天端幅が負の数になっています。", vbExclamation)
                天幅TxtBox.Focus()
                Exit Function
            Else
                計算条件.擁壁形状.天幅 = CSng(天幅TxtBox.Text)
            End If
        End If
        If 壁高TxtBox.Text = "" Then
            MsgBox("擁壁高が入力されていません。", vbExclamation)
            壁高TxtBox.Focus()
            Exit Function
        Else
            If CSng(壁高TxtBox.Text) < 0 Then
                MsgBox("擁壁高が負の数になっています。", vbExclamation)
                壁高TxtBox.Focus()
                Exit Function
            Else
                計算条件.擁壁形状.壁高 = CSng(壁高TxtBox.Text)
            End If
        End If
        If 底幅TxtBox.Text = "" Then
            MsgBox("底盤幅が入力されていません。", vbExclamation)
            底幅TxtBox.Focus()
            Exit Function
        Else
            If CSng(底幅TxtBox.Text) < 0 Then
                MsgBox("底盤幅が負の数になっています。", vbExclamation)
                底幅TxtBox.Focus()
                Exit Function
            Else
                計算条件.擁壁形状.底幅 = CSng(底幅TxtBox.Text)
            End If
        End If
        計算条件.擁壁形状.前Ｎ = 前ＮNumUpDwn.Value
        計算条件.擁壁形状.背Ｎ = 背面勾配設定()
        ' Both blank-text branches give the same result, a flat width of 0. Only a non-blank entry
        ' is parsed and sign-checked.
        If 平坦TxtBox.Text = "" And 計算条件.擁壁形状.盛高 > 0 Then    'データなしの場合は『0』を設定する。
            計算条件.擁壁形状.平坦 = 0
        Else
            If 平坦TxtBox.Text <> "" Then
                If CSng(平坦TxtBox.Text) < 0 Then
                    MsgBox("平坦幅が負の数になっています。", vbExclamation)
                    平坦TxtBox.Focus()
                    Exit Function
                Else
                    計算条件.擁壁形状.平坦 = CSng(平坦TxtBox.Text)
                End If
            Else
                計算条件.擁壁形状.平坦 = 0.0
            End If
        End If
        ' The embankment height is forced to 0 when its text is blank or the embankment slope is
        ' not positive. For example, a height of "2.0" with slope 0 stores 0. The slope value
        ' itself is stored in either case.
        If 盛高TxtBox.Text = "" Or 盛NNumUpDwn.Value <= 0 Then    'データなしの場合は『0』を設定する。
            計算条件.擁壁形状.盛高 = 0
        Else
            If CSng(盛高TxtBox.Text) < 0 Then
                MsgBox("盛土高が負の数になっています。", vbExclamation)
                盛高TxtBox.Focus()
                Exit Function
            Else
                計算条件.擁壁形状.盛高 = CSng(盛高TxtBox.Text)
            End If
        End If
        計算条件.擁壁形状.盛Ｎ = 盛NNumUpDwn.Value
        If 載荷1TxtBox.Text = "" Or (計算条件.擁壁形状.盛高 > 0 And 計算条件.擁壁形状.平坦 <= 0) Then
            計算条件.上載荷重.qⅠ = 0.0
        ElseIf CSng(載荷1TxtBox.Text) < 0 Then
            MsgBox("載荷重Ⅰが負の数になっています。", vbExclamation)
            載荷1TxtBox.Focus()
            Exit Function
        Else
            計算条件.上載荷重.qⅠ = CSng(載荷1TxtBox.Text)
        End If
        ' The wall height was already rejected if negative, so this zeroes Load II only when the
        ' height is exactly 0.
        If 載荷2TxtBox.Text = "" Or 計算条件.擁壁形状.壁高 <= 0 Then
            計算条件.上載荷重.qⅡ = 0.0
        ElseIf CSng(載荷2TxtBox.Text) < 0 Then
            MsgBox("載荷重Ⅱが負の数になっています。", vbExclamation)
            載荷2TxtBox.Focus()
            Exit Function
        Else
            計算条件.上載荷重.qⅡ = CSng(載荷2TxtBox.Text)
        End If
        ' Load III uses the same rule as Load II: it is zeroed when the text is blank or the wall
        ' height is 0.
        If 載荷3TxtBox.Text = "" Or 計算条件.擁壁形状.壁高 <= 0 Then
            計算条件.上載荷重.qⅢ = 0.0
        ElseIf CSng(載荷3TxtBox.Text) < 0 Then
            MsgBox("載荷重Ⅲが負の数になっています。", vbExclamation)
            載荷3TxtBox.Focus()
            Exit Function
        Else
            計算条件.上載荷重.qⅢ = CSng(載荷3TxtBox.Text)
        End If
        ' The concrete values differ from the other numeric fields: the sign is dropped with
        ' Math.Abs instead of being rejected. For example, "-23" is stored as 23.
        If γｃTxtBox.Text = "" Then
            MsgBox("コンクリートの単位体積重量が入力されていません。", vbExclamation)
            γｃTxtBox.Focus()
            Exit Function
        Else
            計算条件.Con.γｃ = Math.Abs(CSng(γｃTxtBox.Text))
        End If
        If σckTxtBox.Text = "" Then
            MsgBox("コンクリートの設計基準強度が入力されていません。", vbExclamation)
            σckTxtBox.Focus()
            Exit Function
        Else
            計算条件.Con.σck = Math.Abs(CSng(σckTxtBox.Text))
        End If
        ' The guideline choice is stored as an index, like the other combo boxes.
        If 指針CmbBox.SelectedItem = "" Then
            MsgBox("擁壁工指針の適用年度が選択されていません。", vbExclamation)
            指針CmbBox.Focus()
            Exit Function
        Else
            計算条件.指針 = 指針CmbBox.SelectedIndex
        End If
        ' Reached only when no check has exited early.
        Return True
    End Function
    ''' <summary>
    ''' The two flags work independently, so inputs and results can be reset separately or together.
    ''' Each combo box index is set before the matching soil-setting routine is called, so that
    ''' routine receives the default index 0.
    ''' </summary>
    Private Function フォーム初期化(ClearInput As Boolean, ClearAns As Boolean) As Boolean
        If ClearInput Then
            擁壁名TxtBox.Text = Nothing
            土種別CmbBox.SelectedIndex = 0
            土質名TxtBox.Text = Nothing
            裏込土質設定(CShort(土種別CmbBox.SelectedIndex))
            地土種別CmbBox.SelectedIndex = 0
            地土質名TxtBox.Text = Nothing
            地盤土質設定(CShort(地土種別CmbBox.SelectedIndex))
            μTxtBox.Text = Nothing
            ＣbTxtBox.Text = Nothing
            地震規模CmbBox.SelectedIndex = 0
            地盤種別CmbBox.SelectedIndex = 0
            地域区分CmbBox.SelectedIndex = 0
            天幅TxtBox.Text = Nothing
            壁高TxtBox.Text = Nothing
            底幅TxtBox.Text = Nothing
            前ＮNumUpDwn.Value = 0
            背ＮLbl.Text = Nothing
            平坦TxtBox.Text = Nothing
            盛高TxtBox.Text = Nothing
            盛NNumUpDwn.Value = 0
            載荷1TxtBox.Text = Nothing
            載荷2TxtBox.Text = Nothing
            載荷3TxtBox.Text = Nothing
            γｃTxtBox.Text = Format(23, "0.0")
            σckTxtBox.Text = 18
            指針CmbBox.SelectedIndex = 0
        End If
        ' Clearing a DataTable removes its rows but keeps its columns. Rebinding the grid to that
        ' table makes it show the emptied table. The σca caption labels are set back to their
        ' fixed text, while the value labels are blanked.
        If ClearAns Then
            躯体重量Lbl.Text = Nothing
            慣性力Lbl.Text = Nothing
            躯体重心XcLbl.Text = Nothing
            躯体重心YcLbl.Text = Nothing
            土圧解析Table.Clear()
            土圧解析DataGrdVw.DataSource = 土圧解析Table
            ωamaxLbl.Text = Nothing
            PamaxLbl.Text = Nothing
            PavLbl.Text = Nothing
            PahLbl.Text = Nothing
            荷重集計Table.Clear()
            荷重集計DataGrdVw.DataSource = 荷重集計Table
            合力作用位置Lbl.Text = Nothing
            偏心量Lbl.Text = Nothing
            偏心判定eLbl.Text = Nothing
            転倒判定式Lbl.Text = Nothing
            転倒許容値Lbl.Text = Nothing
            転倒判定Lbl.Text = Nothing
            滑動安全率Lbl.Text = Nothing
            滑動判定式Lbl.Text = Nothing
            滑動許容値Lbl.Text = Nothing
            滑動判定Lbl.Text = Nothing
            反力q1Lbl.Text = Nothing
            反力q1判定式Lbl.Text = Nothing
            反力許容値q1Lbl.Text = Nothing
            反力q2Lbl.Text = Nothing
            反力q2判定式Lbl.Text = Nothing
            反力許容値q2Lbl.Text = Nothing
            反力判定Lbl.Text = Nothing
            応力荷重集計Table.Clear()
            応力荷重集計DataGrdVw.DataSource = 応力荷重集計Table
            軸方向力Lbl.Text = Nothing
            軸力作用点eLbl.Text = Nothing
            曲げモーメントLbl.Text = Nothing
            せん断力Lbl.Text = Nothing
            σc1Lbl.Text = Nothing
            σc1判定式Lbl.Text = Nothing
            σc1a名Lbl.Text = "許容圧縮応力度:σca="
            σc1aLbl.Text = Nothing
            σc1判定Lbl.Text = Nothing
            σc2Lbl.Text = Nothing
            σc2判定式Lbl.Text = Nothing
            σc2a名Lbl.Text = "許容圧縮応力度:σca="
            σc2aLbl.Text = Nothing
            σc2判定Lbl.Text = Nothing
            τmLbl.Text = Nothing
            τm判定式Lbl.Text = Nothing
            τaLbl.Text = Nothing
            τm判定Lbl.Text = Nothing
        End If
        ' There is no failing path, so callers always receive True.
        Return True
    End Function

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's Dispose run even if disposing the components throws.
        Try
            ' Managed components are released only when disposing is True, meaning Dispose was
            ' called explicitly rather than from finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
