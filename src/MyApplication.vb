Namespace My
    ''' <summary>
    ''' 起動時に既定のインスタンスの Form1 をメイン画面にする（Module2～Module4 はこのインスタンスに書く）。
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.重力式擁壁.Form1
        End Sub
    End Class
End Namespace
