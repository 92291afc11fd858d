''' <summary>
''' 計算に使う構造体の定義。計算条件は入力値（Module1 がこの幅のまま読み書きする）、計算結果は Module2 の出力。
''' </summary>
Public Class Class1

#Region "計算条件"
    ''' <summary>
    ''' Form1.DataSet fills these members from the form once its checks pass. Form1.背面勾配設定 reads
    ''' 擁壁形状 from here, so the shape fields must be stored before 背Ｎ is derived.
    ''' </summary>
    Public Structure 計算条件
        Public 擁壁名称 As String
        Public 裏込土 As 裏込土条件
        Public 支持地盤 As 支持地盤条件
        Public 地震荷重 As 地震荷重条件
        Public 擁壁形状 As 形状
        Public 上載荷重 As 上載荷重条件
        Public Con As コンクリート条件
        Public 指針 As Short              '0:平成11年 1:平成24年
    End Structure

    Public Structure 裏込土条件
        ''' <summary>
        ''' Holds the 土種別CmbBox index. Form1.裏込土質設定 uses it to pick from three-entry γ and φ tables,
        ''' so only 0 to 2 are valid there.
        ''' </summary>
        Public 種別 As Short
        Public 土質名 As String
        Public γ As Single                '単位体積重量(kN/m3)
        Public φ As Single                'せん断抵抗角(°)
        ''' <summary>
        ''' Stored as 0 when the form field is blank. A negative entry is refused.
        ''' </summary>
        Public ｃ As Single                '粘着力(kN/m2)
    End Structure

    Public Structure 支持地盤条件
        ''' <summary>
        ''' Holds the 地土種別CmbBox index, 0 to 8, which Form1.地盤土質設定 uses to pick the default ｑａ.
        ''' </summary>
        Public 種別 As Short
        Public 土質名 As String
        Public ｑａ As Single              '許容支持力(kN/m2)
        Public μ As Single                '摩擦係数
        Public Ｃb As Single               '付着力(kN/m2)
    End Structure

    Public Structure 地震荷重条件
        Public 地震規模 As Short
        Public 地盤種別 As Short
        Public 地域区分 As Short
        ''' <summary>
        ''' Read back from two-decimal text, so level 1 in Ⅱ種 ground and B area gives 0.85 × 0.15 =
        ''' 0.1275, which is shown as 0.13 and stored as 0.13.
        ''' </summary>
        Public κh As Single               '設計水平震度
    End Structure

    ''' <summary>
    ''' 擁壁と背面盛土の寸法(m)。勾配は 1:N の N。
    ''' </summary>
    Public Structure 形状
        Public 天幅 As Single
        Public 底幅 As Single
        Public 壁高 As Single
        Public 前Ｎ As Single
        ''' <summary>
        ''' Derived rather than typed: Form1.背面勾配設定 sets it to (底幅 − 壁高·前Ｎ − 天幅) / 壁高, so 1.8, 2.5,
        ''' 0.3 and 0.3 give (1.8 − 0.75 − 0.3) / 2.5 = 0.3.
        ''' </summary>
        Public 背Ｎ As Single
        Public 平坦 As Single
        Public 盛高 As Single
        Public 盛Ｎ As Single

        ''' <summary>
        ''' Because 形状 is a Structure, the call changes only the variable it is made on.
        ''' </summary>
        Public Sub DataSet(ByVal 天幅 As Single, ByVal 底幅 As Single, ByVal 壁高 As Single, ByVal 前Ｎ As Single, ByVal 背Ｎ As Single, ByVal 平坦 As Single, ByVal 盛高 As Single, ByVal 盛Ｎ As Single)
            Me.天幅 = 天幅
            Me.底幅 = 底幅
            Me.壁高 = 壁高
            Me.前Ｎ = 前Ｎ
            Me.背Ｎ = 背Ｎ
            Me.平坦 = 平坦
            Me.盛高 = 盛高
            Me.盛Ｎ = 盛Ｎ
        End Sub
    End Structure

    Public Structure 上載荷重条件
        ''' <summary>
        ''' DataSet stores qⅠ as 0 when an embankment height is set with no flat width, and stores
        ''' qⅡ and qⅢ as 0 when 壁高 is 0.
        ''' </summary>
        Public qⅠ As Single
        Public qⅡ As Single
        Public qⅢ As Single
    End Structure

    Public Structure コンクリート条件
        ''' <summary>
        ''' DataSet stores both as absolute values, so a typed -23 becomes 23.
        ''' </summary>
        Public γｃ As Single              '単位体積重量(kN/m3)
        Public σck As Single              '設計基準強度(N/mm2)
    End Structure
#End Region

#Region "計算結果"
    Public Structure 計算結果
        Public 自重 As 自重結果
        Public 主働土圧 As 主働土圧結果
        Public 荷重集計 As 集計
        Public 応力荷重集計 As 集計
        Public 安定結果 As 安定
        Public 壁応力度 As 応力度
    End Structure

    Public Structure 自重結果
        Public Wc As Single
        Public Hc As Single
        Public Xc As Single
        Public Yc As Single
    End Structure

    Public Structure 主働土圧結果
        Public MaxIdx As Short            '最大土圧の試行番号
        Public Pav As Single
        Public Pah As Single
        Public Xa As Single
        Public Ya As Single
        Public Z As Single                '粘着高さ
        Public 楔土圧() As 試行楔
    End Structure

    Public Structure 試行楔
        Public ω As Single                'すべり面角度(rad)
        Public b() As Single              '載荷幅 b1～b3
        Public l As Single
        Public W As Single
        Public P As Single
    End Structure

    Public Structure 集計
        Public h() As 荷重行
        Public ΣV As Single
        Public ΣH As Single
        Public ΣVx As Single
        Public ΣHy As Single
        Public d As Single
        Public e As Single
    End Structure

    Public Structure 荷重行
        Public 荷重 As String
        Public V As Single
        Public H As Single
        Public X As Single
        Public Y As Single
        Public Vx As Single
        Public Hy As Single
    End Structure

    Public Structure 安定
        Public e As Single
        Public Be As Single
        Public Fs As Single
        Public q1 As Single
        Public q2 As Single
    End Structure

    Public Structure 応力度
        Public N As Integer
        Public S As Integer
        Public M As Integer
        Public Sh As Integer
        Public σc1 As Single
        Public σc2 As Single
        Public τm As Single
    End Structure
#End Region

#Region "楔計算用"
    Public Structure 載荷幅
        Public λ() As Single

        ''' <summary>
        ''' λ(0)～λ(n-1) を 0 にして用意する。
        ''' </summary>
        Public Sub DataClear(ByVal n As Short)
            ' ReDim without Preserve drops the old values and gives n zeroed elements. n = 0 gives
            ' an empty array.
            ReDim λ(n - 1)
        End Sub
    End Structure

    Public Structure 楔面積
        Public 座標() As 頂点
        Public ΣA As Single
    End Structure

    Public Structure 頂点
        Public Xi As Single
        Public Yi As Single
        Public A As Single
    End Structure
#End Region

End Class
