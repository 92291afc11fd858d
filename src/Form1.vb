' Sets up two read-only grids, each bound to a seven-column DataTable, and copies the values held
' in 計算条件 into the form's text boxes, combo boxes, numeric up-downs and a label. 荷重集計DataGrdIn and
' 応力荷重集計DataGrdIn run the same steps on their own table and grid, so a change to one layout has to
' be made in the other as well. The DataTable fields are not created in this file, so each must
' hold a new DataTable before its setup method runs. DataGet reads the private 計算条件 field, which
' must be assigned before DataGet is called.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must already hold a DataTable when 荷重集計DataGrdIn runs, because that method adds columns to
    ''' it without creating it, and a Nothing value fails on the first Columns.Add.
    ''' </summary>
    Public 荷重集計Table As DataTable
    Public 応力荷重集計Table As DataTable
    Public 荷重集計Row As DataRow
    Public 応力荷重集計Row As DataRow
    ''' <summary>
    ''' DataGet reads this field. It has to be assigned first, or DataGet fails when it reads the
    ''' first member.
    ''' </summary>
    Private 計算条件 As Class1.計算条件

    ''' <summary>
    ''' These controls are declared WithEvents, so handlers that use Handles clauses can attach to
    ''' their events.
    ''' </summary>
    Friend WithEvents 擁壁名TxtBox As System.Windows.Forms.TextBox
    Friend WithEvents 地盤種別CmbBox As System.Windows.Forms.ComboBox
    Friend WithEvents 地震規模CmbBox As System.Windows.Forms.ComboBox
    Friend WithEvents 地域区分CmbBox As System.Windows.Forms.ComboBox
    Friend WithEvents σckTxtBox As System.Windows.Forms.TextBox
    Friend WithEvents 載荷2TxtBox As System.Windows.Forms.TextBox
    Friend WithEvents 載荷1TxtBox As System.Windows.Forms.TextBox
    Friend WithEvents 平坦TxtBox As System.Windows.Forms.TextBox
    Friend WithEvents 指針CmbBox As System.Windows.Forms.ComboBox
    Friend WithEvents 水平震度TxtBox As System.Windows.Forms.TextBox

#Region "データグリッドビュー　設定"
    ''' <summary>
    ''' Adds one String label column and six Single columns, then styles the bound grid. Running it
    ''' twice on the same table throws, because DataTable column names must be unique.
    ''' </summary>
    Private Sub 荷重集計DataGrdIn()
        '列追加
        荷重集計Table.Columns.Add("荷重", GetType(String))
        荷重集計Table.Columns.Add("V(kN/m)", GetType(Single))
        荷重集計Table.Columns.Add("H(kN/m)", GetType(Single))
        荷重集計Table.Columns.Add("x(m)", GetType(Single))
        荷重集計Table.Columns.Add("y(m)", GetType(Single))
        荷重集計Table.Columns.Add("V*x(kN・m/m)", GetType(Single))
        荷重集計Table.Columns.Add("H*y(kN・m/m)", GetType(Single))

        ' The grid's columns are generated from the table when DataSource is set, so the
        ' Columns.Item indices 0 to 6 below follow the order of the Columns.Add calls above.
        With 荷重集計DataGrdVw
            .DataSource = 荷重集計Table
            With .Columns.Item(0)
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            With .Columns.Item(1)
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' This pattern gives thousands separators and three decimals, so 1234.5 appears as
                ' "1,234.500".
                .DefaultCellStyle.Format = "#,##0.000"
            End With
            With .Columns.Item(2)
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "#,##0.000"
            End With
            With .Columns.Item(3)
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "#,##0.000"
            End With
            With .Columns.Item(4)
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "#,##0.000"
            End With
            With .Columns.Item(5)
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' The two product columns are set wider than the others so larger values with
                ' separators fit.
                .Width = 110
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "#,##0.000"
            End With
            With .Columns.Item(6)
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Width = 110
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "#,##0.000"
            End With
            '読み取り専用にする
            .ReadOnly = True
        End With
    End Sub
    ''' <summary>
    ''' Gives 応力荷重集計Table and 応力荷重集計DataGrdVw the same column names, types, widths and formats used
    ''' for the first grid.
    ''' </summary>
    Private Sub 応力荷重集計DataGrdIn()
        '列追加
        応力荷重集計Table.Columns.Add("荷重", GetType(String))
        応力荷重集計Table.Columns.Add("V(kN/m)", GetType(Single))
        応力荷重集計Table.Columns.Add("H(kN/m)", GetType(Single))
        応力荷重集計Table.Columns.Add("x(m)", GetType(Single))
        応力荷重集計Table.Columns.Add("y(m)", GetType(Single))
        応力荷重集計Table.Columns.Add("V*x(kN・m/m)", GetType(Single))
        応力荷重集計Table.Columns.Add("H*y(kN・m/m)", GetType(Single))

        With 応力荷重集計DataGrdVw
            .DataSource = 応力荷重集計Table
            With .Columns.Item(0)
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            With .Columns.Item(1)
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "#,##0.000"
            End With
            With .Columns.Item(2)
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "#,##0.000"
            End With
            With .Columns.Item(3)
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "#,##0.000"
            End With
            With .Columns.Item(4)
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "#,##0.000"
            End With
            With .Columns.Item(5)
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Width = 110
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "#,##0.000"
            End With
            With .Columns.Item(6)
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Width = 110
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "#,##0.000"
            End With
            '読み取り専用にする
            .ReadOnly = True
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Each combo box SelectedIndex and NumericUpDown Value comes straight from a stored value. An
    ''' index outside a combo box's item range, or a value outside an up-down's Minimum and Maximum,
    ''' throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub DataGet()
        'データの取得及び入力に反映
        If 計算条件.擁壁名称 <> "" Then
            擁壁名TxtBox.Text = 計算条件.擁壁名称
        Else
            擁壁名TxtBox.Text = Nothing
        End If
        土種別CmbBox.SelectedIndex = 計算条件.裏込土.種別
        土質名TxtBox.Text = 計算条件.裏込土.土質名
        γTxtBox.Text = Format(計算条件.裏込土.γ, "#,##0.000")
        φTxtBox.Text = Format(計算条件.裏込土.φ, "#,##0.000")

        ' A zero value leaves the box blank instead of showing "0.000".
        If 計算条件.裏込土.ｃ = 0 Then
            ＣTxtBox.Text = Nothing
        Else
            ＣTxtBox.Text = Format(計算条件.裏込土.ｃ, "#,##0.000")
        End If

        地土種別CmbBox.SelectedIndex = 計算条件.支持地盤.種別
        地土質名TxtBox.Text = 計算条件.支持地盤.土質名
        ｑａTxtBox.Text = Format(計算条件.支持地盤.ｑａ, "#,##0.000")
        μTxtBox.Text = Format(計算条件.支持地盤.μ, "#,##0.000")

        ' The same rule applies here: zero shows as blank.
        If 計算条件.支持地盤.Ｃb = 0 Then
            ＣbTxtBox.Text = Nothing
        Else
            ＣbTxtBox.Text = Format(計算条件.支持地盤.Ｃb, "#,##0.000")
        End If

        地震規模CmbBox.SelectedIndex = 計算条件.地震荷重.地震規模
        地盤種別CmbBox.SelectedIndex = 計算条件.地震荷重.地盤種別
        地域区分CmbBox.SelectedIndex = 計算条件.地震荷重.地域区分
        水平震度TxtBox.Text = Format(計算条件.地震荷重.κh, "0.00")

        天幅TxtBox.Text = Format(計算条件.擁壁形状.天幅, "#,##0.000")
        底幅TxtBox.Text = Format(計算条件.擁壁形状.底幅, "#,##0.000")
        壁高TxtBox.Text = Format(計算条件.擁壁形状.壁高, "#,##0.000")

        ' The 平坦 text box is set here according to 盛高.
        If 計算条件.擁壁形状.盛高 > 0 Then
            平坦TxtBox.Text = Format(計算条件.擁壁形状.平坦, "#,##0.000")
        Else
            平坦TxtBox.Text = Nothing
        End If

        前ＮNumUpDwn.Value = 計算条件.擁壁形状.前Ｎ
        背ＮLbl.Text = "1:" & Format(計算条件.擁壁形状.背Ｎ, "0.000")

        ' This block runs after the one above and sets the 平坦 box again, so 平坦 itself decides its
        ' final text: a value that is not positive leaves the box blank.
        If 計算条件.擁壁形状.平坦 > 0 Then
            平坦TxtBox.Text = Format(計算条件.擁壁形状.平坦, "#,##0.000")
        Else
            平坦TxtBox.Text = Nothing
        End If
        ' 盛高 uses the same rule: a value that is not positive shows as blank.
        If 計算条件.擁壁形状.盛高 > 0 Then
            盛高TxtBox.Text = Format(計算条件.擁壁形状.盛高, "#,##0.000")
        Else
            盛高TxtBox.Text = Nothing
        End If
        盛NNumUpDwn.Value = 計算条件.擁壁形状.盛Ｎ

        載荷1TxtBox.Text = Format(計算条件.上載荷重.qⅠ, "#,##0.000")
        載荷2TxtBox.Text = Format(計算条件.上載荷重.qⅡ, "#,##0.000")
        載荷3TxtBox.Text = Format(計算条件.上載荷重.qⅢ, "#,##0.000")
        γｃTxtBox.Text = Format(計算条件.Con.γｃ, "#,##0.000")
        σckTxtBox.Text = Format(計算条件.Con.σck, "0")
        指針CmbBox.SelectedIndex = 計算条件.指針
    End Sub
End Class
