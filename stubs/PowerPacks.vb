' スタブ：Microsoft.VisualBasic.PowerPacks の代替。PowerPacks はどのレジストリにも無いため、
' デザイナーが使う ShapeContainer・Shape・LineShape だけを、線を描く最小の形で置き換える。
Namespace Global.Microsoft.VisualBasic.PowerPacks

    ''' <summary>Shapes に入れた図形を自分の上に描くコントロール。</summary>
    Public Class ShapeContainer
        Inherits System.Windows.Forms.Control

        Public ReadOnly Property Shapes As New System.Collections.Generic.List(Of Shape)

        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)
            For Each 図形 As Shape In Shapes
                図形.Draw(e.Graphics)
            Next
        End Sub
    End Class

    Public MustInherit Class Shape
        Public Property Name As String
        Friend MustOverride Sub Draw(ByVal g As System.Drawing.Graphics)
    End Class

    ''' <summary>(X1, Y1)－(X2, Y2) を BorderWidth の太さで結ぶ線。</summary>
    Public Class LineShape
        Inherits Shape

        Public Property X1 As Integer
        Public Property Y1 As Integer
        Public Property X2 As Integer
        Public Property Y2 As Integer
        Public Property BorderWidth As Integer = 1

        Friend Overrides Sub Draw(ByVal g As System.Drawing.Graphics)
            ' This stub always draws a solid black line, while the PowerPacks LineShape draws with
            ' its own BorderColor and BorderStyle properties.
            Using 線 As New System.Drawing.Pen(System.Drawing.Color.Black, BorderWidth)
                g.DrawLine(線, X1, Y1, X2, Y2)
            End Using
        End Sub
    End Class

End Namespace
