' Draws a multi-page printed calculation report for a gravity retaining wall, one page for each
' PrintPage event. The module-level counter 印刷項目 holds which page comes next. PrintDocSet reads
' it, runs that page's drawing routines, advances it, and sets HasMorePages so the print loop
' calls back for the next page. After the final page it resets the counter and ends the job.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Module Module4
    ' The page position survives between calls. Form1's BeginPrint sets it back to 1, so a job that
    ' ended early, cancelled or failed, still leaves the next job starting at the cover.
    Friend 印刷項目 As Short = 1

    ''' <summary>
    ''' Each call draws exactly one sheet. A counter outside 1–14 matches no case, so nothing is
    ''' drawn and HasMorePages keeps its incoming value.
    ''' </summary>
    Public Sub PrintDocSet(ByRef 計算条件 As Class1.計算条件, ByRef 計算結果 As Class1.計算結果, ByRef sender As Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)

        ' These settings apply to this page's Graphics, so they are set again on every call before
        ' any drawing.
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

        Select Case 印刷項目

            Case 1
                表紙描画(計算条件, e)
                ' True makes PrintDocument raise PrintPage again, and the next call sees the
                ' incremented counter, so pages print strictly in case order.
                e.HasMorePages = True
                印刷項目 = 印刷項目 + 1

            Case 2
                計算条件描画(計算条件, e)
                e.HasMorePages = True
                印刷項目 = 印刷項目 + 1

            Case 3
                計算条件描画２(計算条件, e)
                e.HasMorePages = True
                印刷項目 = 印刷項目 + 1

            Case 4
                荷重計算描画(計算条件, 計算結果, e)
                e.HasMorePages = True
                印刷項目 = 印刷項目 + 1

            Case 5
                土圧図面描画(e)
                e.HasMorePages = True
                印刷項目 = 印刷項目 + 1

            Case 6
                土圧計算描画(計算条件, 計算結果, e)
                e.HasMorePages = True
                印刷項目 = 印刷項目 + 1

            Case 7
                土圧計算表描画(計算条件, 計算結果, e)
                e.HasMorePages = True
                印刷項目 = 印刷項目 + 1

            Case 8
                土圧計算表描画２(計算条件, 計算結果, e)
                e.HasMorePages = True
                印刷項目 = 印刷項目 + 1

            ' Two drawing routines share this sheet, so they must lay out without overlapping each
            ' other.
            Case 9
                安定計算描画(計算条件, 計算結果, e)
                偏心図面描画(計算条件, 計算結果, e)
                e.HasMorePages = True
                印刷項目 = 印刷項目 + 1

            Case 10
                転倒滑動描画(計算条件, 計算結果, e)
                e.HasMorePages = True
                印刷項目 = 印刷項目 + 1

            Case 11
                支持力図面描画(計算条件, 計算結果, e)
                支持力判定描画(計算条件, 計算結果, e)
                e.HasMorePages = True
                印刷項目 = 印刷項目 + 1

            Case 12
                縁応力度図面描画(計算条件, 計算結果, e)
                e.HasMorePages = True
                印刷項目 = 印刷項目 + 1

            Case 13
                縁応力度判定描画(計算条件, 計算結果, e)
                e.HasMorePages = True
                印刷項目 = 印刷項目 + 1

            Case 14
                せん断応力度図描画(計算条件, 計算結果, e)
                せん断応力度検討描画(計算条件, 計算結果, e)
                ' False ends the job. Resetting to 1 here also restores the cover as the next page
                ' after a job that ran to completion.
                e.HasMorePages = False
                印刷項目 = 1

        End Select

    End Sub
    ''' <summary>
    ''' Lays out the cover: the centred title, the wall name below it, and a three-line note near
    ''' the bottom.
    ''' </summary>
    Private Sub 表紙描画(ByRef 計算条件 As Class1.計算条件, ByRef e As System.Drawing.Printing.PrintPageEventArgs)

        Dim pt As Point = Nothing
        Dim 表題フォント As Font = New Font("ＭＳ　ゴシック", 20)
        Dim 普通フォント As Font = New Font("ＭＳ　ゴシック", 11)
        Dim Sf As StringFormat = New StringFormat()
        Dim str As String

        ' Page coordinates are in hundredths of an inch, so half of PageBounds.Right is the
        ' horizontal page centre; the fraction is rounded when stored in the integer Point.
        pt.X = e.PageBounds.Right / 2
        pt.Y = e.MarginBounds.Top
        Sf.Alignment = StringAlignment.Center '文字を中央に描画
        Sf.LineAlignment = StringAlignment.Center
        str = "重力式擁壁安定計算書"
        e.Graphics.DrawString(str, 表題フォント, Brushes.Black, pt, Sf)

        ' Converts 50 mm to page units: 50 / 25.4 × 100 ≈ 196.85, stored as 197 below the top
        ' margin.
        pt.Y = e.MarginBounds.Top + 50 / 25.4F * 100
        str = 計算条件.擁壁名称
        e.Graphics.DrawString(str, 表題フォント, Brushes.Black, pt, Sf)

        Sf.Alignment = StringAlignment.Near  '文字を左に描画
        Sf.LineAlignment = StringAlignment.Near
        ' Indents the note heading 15 mm (≈59 units) past the left margin; the body lines below
        ' use 20 mm (≈79) instead.
        pt.X = e.PageSettings.Margins.Left + 15 / 25.4F * 100
        ' The three rows are placed upward from MarginBounds.Height at 3, 2 and 1 line pitches,
        ' each pitch being the font height plus 5.
        pt.Y = e.MarginBounds.Height - (普通フォント.GetHeight + 5) * 3
        str = "※注意"
        e.Graphics.DrawString(str, 普通フォント, Brushes.Black, pt, Sf)
        pt.X = e.PageSettings.Margins.Left + 20 / 25.4F * 100
        pt.Y = e.MarginBounds.Height - (普通フォント.GetHeight + 5) * 2
        str = "本計算書は、計算過程に於いて四捨五入等の丸目処理を行っていない為、"
        e.Graphics.DrawString(str, 普通フォント, Brushes.Black, pt, Sf)
        pt.Y = e.MarginBounds.Height - (普通フォント.GetHeight + 5)
        str = "出力された値で計算を行った場合、計算誤差が生じます。"
        e.Graphics.DrawString(str, 普通フォント, Brushes.Black, pt, Sf)

        表題フォント.Dispose()
        普通フォント.Dispose()
        Sf.Dispose()
    End Sub

End Module
