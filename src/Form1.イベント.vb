Partial Public Class Form1

    ''' <summary>
    ''' 計算開始で求め、結果タブと印刷（Module4）が読む。
    ''' </summary>
    Private 計算結果 As Class1.計算結果
    ''' <summary>
    ''' 開いた、又は保存したファイル名。新規で空に戻す。
    ''' </summary>
    Friend ファイル名 As String

    ' ファイルの種類：1 番目が現在の形式、2 番目が旧形式（BinaryRead の filterIndex）
    Private Const 現形式フィルタ As String = "重力式擁壁データ(*.dat)|*.dat"
    ''' <summary>
    ''' The open dialog lists the current format first and the old one second, so its FilterIndex of
    ''' 1 or 2 reaches ファイル読込 as 形式. The save dialog lists only the current format.
    ''' </summary>
    Private Const 旧形式フィルタ As String = "旧形式データ(*.dat)|*.dat"

    ''' <summary>
    ''' Order matters here: フォーム初期化 clears the three result tables and sets each combo box to index
    ''' 0, so the tables must exist and every list must be filled before it runs.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 読み取り専用の表に追加用の行は出さない（Mono では出ると行が欠ける）。また Mono は隠れたタブの DataGridView の
        ' ハンドルを作る時に列を作り直して幅と書式を消すので、先に作っておく。
        For Each 表 As DataGridView In New DataGridView() {荷重集計DataGrdVw, 応力荷重集計DataGrdVw, 土圧解析DataGrdVw}
            表.AllowUserToAddRows = False
            表.Handle.ToInt32()
        Next
        '結果表の作成
        荷重集計Table = New DataTable
        応力荷重集計Table = New DataTable
        土圧解析Table = New DataTable
        荷重集計DataGrdIn()
        応力荷重集計DataGrdIn()
        土圧解析DataGrdIn()

        '選択肢の設定（並び順が保存される番号になる）
        指針CmbBox.Items.AddRange(New String() {"平成11年", "平成24年"})
        ' 最後の項目（任意値）は Module4.計算条件描画２ が地盤種別と地域区分を＊で印字する目印。
        地震規模CmbBox.Items.AddRange(New String() {"常時", "レベル1地震動", "レベル2地震動", "任意値"})
        地盤種別CmbBox.Items.AddRange(New String() {"Ⅰ種地盤", "Ⅱ種地盤", "Ⅲ種地盤"})
        地域区分CmbBox.Items.AddRange(New String() {"A地域", "B地域", "C地域"})
        土種別CmbBox.Items.AddRange(New String() {"礫質土", "砂質土", "粘性土(ただしwL<50%)"})
        地土種別CmbBox.Items.AddRange(New String() {"岩盤 亀裂の少ない均一な硬岩", "岩盤 亀裂の多い硬岩", "岩盤 軟岩・土丹", _
                                                  "礫層 密なもの", "礫層 密でないもの", "砂質地盤 密なもの", "砂質地盤 中位なもの", _
                                                  "粘性土地盤 非常に堅いもの", "粘性土地盤 堅いもの"})
        フォーム初期化(True, True)
    End Sub

    ''' <summary>
    ''' 土圧解析Table を作って 土圧解析DataGrdVw に結び付ける。列は Module2.土圧解析表示 が埋める順。
    ''' </summary>
    Private Sub 土圧解析DataGrdIn()
        '列追加
        土圧解析Table.Columns.Add("ω°", GetType(Short))
        土圧解析Table.Columns.Add("b1(m)", GetType(Single))
        土圧解析Table.Columns.Add("b2(m)", GetType(Single))
        土圧解析Table.Columns.Add("b3(m)", GetType(Single))
        土圧解析Table.Columns.Add("L(m)", GetType(Single))
        土圧解析Table.Columns.Add("W(kN/m)", GetType(Single))
        土圧解析Table.Columns.Add("P(kN/m)", GetType(Single))

        ' Columns are generated from the bound table, so the indexes below follow the order in
        ' which the table's columns were added: 0 is ω, and 1 to 6 are b1 to P.
        With 土圧解析DataGrdVw
            .DataSource = 土圧解析Table
            With .Columns.Item(0)
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            For i As Integer = 1 To 6
                With .Columns.Item(i)
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Width = 70
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "#,##0.000"
                End With
            Next
            '読み取り専用にする
            .ReadOnly = True
        End With
    End Sub

#Region "土質・震度の設定"
    ''' <summary>
    ''' 裏込め土の種別の名称と標準の単位体積重量γ(kN/m3)・せん断抵抗角φ(°)を入れる。粘着力は空欄。
    ''' </summary>
    Private Sub 裏込土質設定(ByVal 種別 As Short)
        ' Index order matches 土種別CmbBox, so 礫質土 gives 20 and 35, 砂質土 gives 19 and 30, and 粘性土
        ' gives 18 and 25.
        Dim γ() As Single = {20, 19, 18}
        Dim φ() As Single = {35, 30, 25}
        土質名TxtBox.Text = 土種別CmbBox.Items(種別)
        γTxtBox.Text = Format(γ(種別), "#,##0.000")
        φTxtBox.Text = Format(φ(種別), "#,##0.000")
        ＣTxtBox.Text = Nothing
    End Sub
    ''' <summary>
    ''' 支持地盤の種別の名称と常時の許容支持力ｑａ(kN/m2)を入れる。μ と Ｃb は触らない。
    ''' </summary>
    Private Sub 地盤土質設定(ByVal 種別 As Short)
        ' Nine values in the order of the nine 地土種別CmbBox items. For example, index 5 gives 300.
        Dim ｑａ() As Single = {1000, 600, 300, 600, 300, 300, 200, 200, 100}
        地土質名TxtBox.Text = 地土種別CmbBox.Items(種別)
        ｑａTxtBox.Text = Format(ｑａ(種別), "#,##0.000")
    End Sub

    Private Sub 土種別CmbBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles 土種別CmbBox.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, which would index before the start of the
        ' tables, so that case is skipped.
        If 土種別CmbBox.SelectedIndex >= 0 Then 裏込土質設定(CShort(土種別CmbBox.SelectedIndex))
    End Sub

    Private Sub 地土種別CmbBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles 地土種別CmbBox.SelectedIndexChanged
        If 地土種別CmbBox.SelectedIndex >= 0 Then 地盤土質設定(CShort(地土種別CmbBox.SelectedIndex))
    End Sub

    ''' <summary>
    ''' 設計水平震度 κh = cz・κh0 を 水平震度TxtBox に入れる。常時は 0、任意値は入力されたまま。
    ''' </summary>
    Private Sub 水平震度設定(ByVal sender As Object, ByVal e As System.EventArgs) Handles 地震規模CmbBox.SelectedIndexChanged, 地盤種別CmbBox.SelectedIndexChanged, 地域区分CmbBox.SelectedIndexChanged
        ' Left unassigned for 常時 and 任意値, which both leave the Sub before it is read.
        Dim κh0() As Single                           '標準設計水平震度（Ⅰ種、Ⅱ種、Ⅲ種地盤）
        Dim cz() As Single = {1.0F, 0.85F, 0.7F}      '地域別補正係数（A、B、C地域）

        Select Case 地震規模CmbBox.SelectedIndex
            Case 0                                    '常時
                水平震度TxtBox.Text = Format(0, "0.00")
                Exit Sub
            Case 1                                    'レベル1地震動
                κh0 = New Single() {0.12F, 0.15F, 0.18F}
            Case 2                                    'レベル2地震動
                κh0 = New Single() {0.16F, 0.2F, 0.24F}
            ' Also reached with index -1 when nothing is selected. The text box keeps whatever was
            ' typed.
            Case Else                                 '任意値
                Exit Sub
        End Select
        ' Runs on a change to any of the three boxes, so the value is written only once ground
        ' type and area are both selected. Until then the text is left as it was.
        If 地盤種別CmbBox.SelectedIndex >= 0 And 地域区分CmbBox.SelectedIndex >= 0 Then
            水平震度TxtBox.Text = Format(cz(地域区分CmbBox.SelectedIndex) * κh0(地盤種別CmbBox.SelectedIndex), "0.00")
        End If
    End Sub

    ''' <summary>
    ''' 底幅 = 壁高・前Ｎ + 天幅 + 壁高・背Ｎ となる背面勾配を 計算条件 の寸法から求めて 背ＮLbl に示す。
    ''' </summary>
    Private Function 背面勾配設定() As Single
        Dim 背Ｎ As Single
        ' Reads the stored 計算条件, not the text boxes, so DataSet must store 天幅, 壁高, 底幅 and 前Ｎ
        ' before calling this.
        With 計算条件.擁壁形状
            背Ｎ = (.底幅 - .壁高 * .前Ｎ - .天幅) / .壁高
        End With
        背ＮLbl.Text = "1:" & Format(背Ｎ, "0.000")
        Return 背Ｎ
    End Function
#End Region

#Region "メニュー・ツールバー"
    ''' <summary>
    ''' Clearing ファイル名 makes the next 保存 ask for a location instead of reusing the last file.
    ''' </summary>
    Private Sub 新規(ByVal sender As Object, ByVal e As System.EventArgs) Handles 新規ToolStripMenuItem1.Click, 新規ToolStripButton1.Click
        フォーム初期化(True, True)
        図形描画(計算条件, Nothing, True)
        ファイル名 = Nothing
    End Sub

    Private Sub 開く(ByVal sender As Object, ByVal e As System.EventArgs) Handles 開くToolStripMenuItem1.Click, 開くToolStrpBtn.Click
        Using ダイアログ As New OpenFileDialog
            ダイアログ.Filter = 現形式フィルタ & "|" & 旧形式フィルタ
            If ダイアログ.ShowDialog() = DialogResult.OK Then
                ファイル読込(ダイアログ.FileName, CShort(ダイアログ.FilterIndex))
            End If
        End Using
    End Sub

    ''' <summary>
    ''' ファイルの条件を画面に入れる。形式は 1 が現在の形式、それ以外が旧形式。
    ''' </summary>
    Friend Function ファイル読込(ByVal 読込ファイル名 As String, ByVal 形式 As Short) As Boolean
        ' When BinaryRead fails, the form and ファイル名 are left unchanged. The name is updated only
        ' after DataGet has put the read conditions on the form.
        If Not BinaryRead(計算条件, 読込ファイル名, 形式) Then Return False
        DataGet()
        ファイル名 = 読込ファイル名
        Return True
    End Function

    Private Sub 保存(ByVal sender As Object, ByVal e As System.EventArgs) Handles 保存ToolStripMenuItem1.Click, 保存ToolStrpBtn.Click
        ' The form is checked and copied into 計算条件 first, so an invalid entry stops the save
        ' before any dialog appears.
        If Not DataSet() Then Exit Sub
        Dim 保存ファイル名 As String = ファイル名
        ' An empty ファイル名, including Nothing, which VB compares equal to "", means the data has no
        ' file yet.
        If 保存ファイル名 = "" Then 保存ファイル名 = 保存先選択()
        ' ファイル名 changes only when a name was chosen and BinaryWrite reports success.
        If 保存ファイル名 <> "" AndAlso BinaryWrite(計算条件, 保存ファイル名, False) Then ファイル名 = 保存ファイル名
    End Sub

    Private Sub 別名保存(ByVal sender As Object, ByVal e As System.EventArgs) Handles 別名保存ToolStripMenuItem1.Click
        If Not DataSet() Then Exit Sub
        Dim 保存ファイル名 As String = 保存先選択()
        If 保存ファイル名 <> "" AndAlso BinaryWrite(計算条件, 保存ファイル名, True) Then ファイル名 = 保存ファイル名
    End Sub

    ''' <summary>
    ''' 保存先を尋ねる。取り消しでは "" を返す。
    ''' </summary>
    Private Function 保存先選択() As String
        Using ダイアログ As New SaveFileDialog
            ダイアログ.Filter = 現形式フィルタ
            If ダイアログ.ShowDialog() = DialogResult.OK Then Return ダイアログ.FileName
        End Using
        Return ""
    End Function

    Private Sub 計算開始(ByVal sender As Object, ByVal e As System.EventArgs) Handles 計算開始ToolStripMenuItem.Click, 計算ToolStripButton1.Click
        計算処理()
    End Sub

    ''' <summary>
    ''' 入力を 計算条件 に取り込み、前の結果を消してから Module2 の順に計算して表示し、断面図を描く。
    ''' 入力に誤りがあれば DataSet のメッセージだけで False を返す。
    ''' </summary>
    Private Function 計算処理() As Boolean
        ' A failed check returns before the results are cleared, so the previous results stay on
        ' screen.
        If Not DataSet() Then Return False
        フォーム初期化(False, True)
        ' AndAlso stops at the first step that returns False, so the later tables stay empty and
        ' the section drawing is skipped. The function then returns False.
        Return 自重計算(計算条件, 計算結果) AndAlso 土圧計算(計算条件, 計算結果) AndAlso 土圧解析表示(計算条件, 計算結果) _
            AndAlso 荷重集計表示(計算条件, 計算結果) AndAlso 判定結果表示(計算条件, 計算結果) _
            AndAlso 応力荷重集計処理(計算条件, 計算結果) AndAlso 応力荷重表示処理(計算条件, 計算結果) _
            AndAlso 応力判定結果表示(計算条件, 計算結果) AndAlso 図形描画(計算条件, Nothing, False)
    End Function

    Private Sub バージョン情報(ByVal sender As Object, ByVal e As System.EventArgs) Handles バージョン情報ToolStripMenuItem.Click
        Form2.ShowDialog(Me)
    End Sub

    Private Sub 終了(ByVal sender As Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click, 終了ToolStrpBtn.Click
        Me.Close()
    End Sub
#End Region

#Region "印刷"
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Each page is drawn from the current 計算条件 and 計算結果, which 印刷 and 印刷プレビュー refresh by
        ' recalculating first.
        PrintDocSet(計算条件, 計算結果, sender, e)
    End Sub

    ''' <summary>
    ''' 途中で取り消されたり失敗したりした印刷の後も、次の印刷は表紙から始める。
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        印刷項目 = 1
    End Sub

    Private Sub 印刷設定(ByVal sender As Object, ByVal e As System.EventArgs) Handles 印刷設定ToolStripMenuItem1.Click
        ' The page settings are kept on PrintDocument1, so later previews and prints use them.
        Using ダイアログ As New PageSetupDialog
            ダイアログ.Document = PrintDocument1
            ダイアログ.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' 印刷の前に計算し直すので、帳票はいつも画面の入力どおりになる。
    ''' </summary>
    Private Sub 印刷プレビュー(ByVal sender As Object, ByVal e As System.EventArgs) Handles 印刷プレビューToolStripMenuItem1.Click, 印刷プレビューToolStripButton1.Click
        ' A failed recalculation cancels the preview, so an invalid form never reaches the page
        ' drawing.
        If Not 計算処理() Then Exit Sub
        ' Mono は前の印刷の PrintController を残す。プレビューでは空にして、プレビュー用のものを入れさせる。
        PrintDocument1.PrintController = Nothing
        Using ダイアログ As New PrintPreviewDialog
            ダイアログ.Document = PrintDocument1
            ダイアログ.ShowDialog()
        End Using
    End Sub

    Private Sub 印刷(ByVal sender As Object, ByVal e As System.EventArgs) Handles 印刷ToolStripMenuItem1.Click, 印刷ToolStripButton1.Click
        ' Recalculates first, so a failed check stops printing before the dialog opens.
        If Not 計算処理() Then Exit Sub
        ' 前のプレビューの PrintController が残らないよう、プリンターに出すものに戻す（Nothing では Mono が落ちる）。
        PrintDocument1.PrintController = New Printing.StandardPrintController
        Using ダイアログ As New PrintDialog
            ダイアログ.Document = PrintDocument1
            ' With Document set, the dialog's printer choice is applied to PrintDocument1. Print
            ' runs only on OK.
            If ダイアログ.ShowDialog() = DialogResult.OK Then PrintDocument1.Print()
        End Using
    End Sub
#End Region

End Class
