''' <summary>
''' テストの共通処理。画面は一つのスレッドの既定のインスタンス（起動と同じ My.Forms.Form1）を使う。
''' </summary>
Module 画面操作

    ''' <summary>
    ''' Module2～Module4 が書き込む既定の Form1。
    ''' </summary>
    ReadOnly Property 既定の画面 As Form1
        Get
            ' This is the per-thread default instance that My.Forms hands out, the same object the
            ' start-up code makes the main form.
            Return 重力式擁壁.My.MyProject.Forms.Form1
        End Get
    End Property

    ''' <summary>
    ''' 既定の Form1 を表示し（Load が走る）、新規の状態にして返す。
    ''' </summary>
    Function 画面を開く() As Form1
        ' The first Show raises Load. Pressing New afterwards means each test starts from the same
        ' inputs even though the instance is shared.
        Dim 画面 As Form1 = 既定の画面
        画面.Show()
        画面.新規ToolStripButton1.PerformClick()
        Return 画面
    End Function

    ''' <summary>
    ''' 典型的な擁壁（天幅 0.5、底幅 1.5、壁高 3、前Ｎ 0.3、砂質土、砂質地盤 中位なもの、μ 0.5、常時）を入れる。
    ''' </summary>
    Sub 典型例を入力(ByVal 画面 As Form1)
        With 画面
            .擁壁名TxtBox.Text = "試験擁壁"
            .土種別CmbBox.SelectedIndex = 1
            .地土種別CmbBox.SelectedIndex = 6
            .μTxtBox.Text = "0.5"
            .天幅TxtBox.Text = "0.5"
            .底幅TxtBox.Text = "1.5"
            .壁高TxtBox.Text = "3"
            .前ＮNumUpDwn.Value = 0.3D
        End With
    End Sub

    ''' <summary>
    ''' 操作の間に開いたダイアログ（メッセージ、バージョン情報など）を閉じ、開いたものの題名を返す。開かなければ Nothing。
    ''' </summary>
    Function ダイアログを閉じる(ByVal 操作 As Action) As String
        Dim 題名 As String = Nothing
        ' This snapshot records the forms already open, so only forms opened by the action count
        ' as dialogs.
        Dim 開いていた As New List(Of Form)(Application.OpenForms.Cast(Of Form))
        ' A Windows Forms timer ticks on the UI thread. A modal dialog runs its own message loop,
        ' so the ticks still fire while the action is blocked inside it.
        Dim 時計 As New Timer With {.Interval = 300}
        AddHandler 時計.Tick, Sub()
                                ' The list is copied first because Close changes OpenForms during
                                ' the loop.
                                For Each 画面 As Form In Application.OpenForms.Cast(Of Form).ToList()
                                    If Not 開いていた.Contains(画面) Then
                                        題名 = 画面.Text
                                        画面.Close()
                                    End If
                                Next
                            End Sub
        時計.Start()
        操作()
        時計.Stop()
        時計.Dispose()
        ' If several forms opened, this is the title of the last one closed.
        Return 題名
    End Function

End Module
