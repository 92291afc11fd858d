''' <summary>
''' Saves and loads the calculation conditions structure as a binary file using BinaryWriter and
''' BinaryReader. BinaryWrite always emits one layout: wall name, backfill and bearing soil, seismic
''' load, wall shape, surcharges, concrete values and 指針, in a fixed order. BinaryRead with
''' filterIndex 1 reads that same order back, while any other filterIndex parses an older layout
''' that lacks several fields and may end early. Both functions return True on success; on any
''' exception they beep, show the message and return False.
''' </summary>
Public Module Module1

#Region "【２】バイナリデータの読み込み"

    ''' <summary>
    ''' Fills 計算条件 from fileName. The structure is set to Nothing first, so fields that the chosen
    ''' layout leaves unread are not carried over from the caller's value.
    ''' </summary>
    Public Function BinaryRead(ByRef 計算条件 As Class1.計算条件, ByVal fileName As String, ByVal filterIndex As Short) As Boolean
        BinaryRead = True

        Dim NewFileStream As System.IO.FileStream = Nothing
        Dim BinReader As System.IO.BinaryReader

        計算条件 = Nothing

        Try
            NewFileStream = New System.IO.FileStream(fileName, IO.FileMode.Open)
            BinReader = New System.IO.BinaryReader(NewFileStream)

            ' filterIndex 1 must mirror BinaryWrite field for field, because reading a Short where
            ' a Single was written shifts every later field.
            If filterIndex = 1 Then

                計算条件.擁壁名称 = BinReader.ReadString
                計算条件.裏込土.種別 = BinReader.ReadInt16
                計算条件.裏込土.土質名 = BinReader.ReadString
                計算条件.裏込土.γ = BinReader.ReadSingle
                計算条件.裏込土.φ = BinReader.ReadSingle
                計算条件.裏込土.ｃ = BinReader.ReadSingle
                計算条件.支持地盤.種別 = BinReader.ReadInt16
                計算条件.支持地盤.土質名 = BinReader.ReadString
                計算条件.支持地盤.ｑａ = BinReader.ReadSingle
                計算条件.支持地盤.μ = BinReader.ReadSingle
                計算条件.支持地盤.Ｃb = BinReader.ReadSingle
                計算条件.地震荷重.地震規模 = BinReader.ReadInt16
                計算条件.地震荷重.地盤種別 = BinReader.ReadInt16
                計算条件.地震荷重.地域区分 = BinReader.ReadInt16
                計算条件.地震荷重.κh = BinReader.ReadSingle
                計算条件.擁壁形状.天幅 = BinReader.ReadSingle
                計算条件.擁壁形状.底幅 = BinReader.ReadSingle
                計算条件.擁壁形状.壁高 = BinReader.ReadSingle
                計算条件.擁壁形状.前Ｎ = BinReader.ReadSingle
                計算条件.擁壁形状.背Ｎ = BinReader.ReadSingle
                計算条件.擁壁形状.平坦 = BinReader.ReadSingle
                計算条件.擁壁形状.盛高 = BinReader.ReadSingle
                計算条件.擁壁形状.盛Ｎ = BinReader.ReadSingle
                計算条件.上載荷重.qⅠ = BinReader.ReadSingle
                計算条件.上載荷重.qⅡ = BinReader.ReadSingle
                計算条件.上載荷重.qⅢ = BinReader.ReadSingle
                計算条件.Con.γｃ = BinReader.ReadSingle
                計算条件.Con.σck = BinReader.ReadSingle
                計算条件.指針 = BinReader.ReadInt16

            Else

                計算条件.裏込土.種別 = BinReader.ReadInt16
                計算条件.裏込土.土質名 = BinReader.ReadString
                計算条件.裏込土.γ = BinReader.ReadSingle
                計算条件.裏込土.φ = BinReader.ReadSingle
                計算条件.裏込土.ｃ = BinReader.ReadSingle
                計算条件.支持地盤.種別 = BinReader.ReadInt16
                計算条件.支持地盤.土質名 = BinReader.ReadString
                計算条件.支持地盤.ｑａ = BinReader.ReadSingle
                計算条件.支持地盤.μ = BinReader.ReadSingle
                計算条件.支持地盤.Ｃb = BinReader.ReadSingle
                計算条件.擁壁形状.天幅 = BinReader.ReadSingle
                計算条件.擁壁形状.底幅 = BinReader.ReadSingle
                計算条件.擁壁形状.壁高 = BinReader.ReadSingle
                計算条件.擁壁形状.前Ｎ = BinReader.ReadSingle
                計算条件.擁壁形状.背Ｎ = BinReader.ReadSingle
                計算条件.擁壁形状.盛高 = BinReader.ReadSingle
                計算条件.擁壁形状.盛Ｎ = BinReader.ReadSingle
                ' In the older layout a single surcharge value follows the shape. It goes to qⅠ
                ' when 盛高 is 0 and to qⅢ otherwise: with 盛高 0 and a stored 10, qⅠ=10 and qⅡ=qⅢ=0,
                ' while with 盛高 1.5, qⅢ=10. 平坦 and 指針 are never read in this layout.
                If 計算条件.擁壁形状.盛高 = 0 Then
                    計算条件.上載荷重.qⅠ = BinReader.ReadSingle
                    計算条件.上載荷重.qⅡ = 0
                    計算条件.上載荷重.qⅢ = 0
                Else
                    計算条件.上載荷重.qⅠ = 0
                    計算条件.上載荷重.qⅡ = 0
                    計算条件.上載荷重.qⅢ = BinReader.ReadSingle
                End If
                計算条件.Con.γｃ = BinReader.ReadSingle

                ' PeekChar returns -1 at end of stream, so an older file may stop right after γc.
                ' Then the name is Nothing, the seismic fields are not assigned here, and σck
                ' takes the same fallback 18 as below.
                If BinReader.PeekChar <> -1 Then
                    計算条件.擁壁名称 = BinReader.ReadString
                Else
                    計算条件.擁壁名称 = Nothing
                    計算条件.Con.σck = 18
                    ' Jumps past the seismic block to the end of the older-layout branch, leaving
                    ' the seismic fields as they were after the reset.
                    GoTo 旧形式読込終了
                End If

                ' A file that holds the name but nothing after it takes the Else branch; otherwise
                ' three Shorts, κh and σck must all follow.
                If BinReader.PeekChar <> -1 Then
                    With 計算条件.地震荷重
                        .地震規模 = BinReader.ReadInt16
                        .地盤種別 = BinReader.ReadInt16
                        .地域区分 = BinReader.ReadInt16
                        .κh = BinReader.ReadSingle
                    End With
                    計算条件.Con.σck = BinReader.ReadSingle
                Else
                    ' Assigning Nothing gives each seismic field its type's default value, and σck
                    ' again falls back to 18.
                    With 計算条件.地震荷重
                        .地震規模 = Nothing
                        .地盤種別 = Nothing
                        .地域区分 = Nothing
                        .κh = Nothing
                    End With
                    計算条件.Con.σck = 18
                End If

旧形式読込終了:
            End If

            ' Stream and reader are closed here only on success; the Catch handles the failure
            ' path.
            NewFileStream.Close()
            BinReader.Close()

            NewFileStream.Dispose()
            BinReader.Dispose()

        Catch ex As Exception
            ' Fields read before the failure stay in 計算条件, so the False result, not the data,
            ' tells whether the load worked.
            If NewFileStream IsNot Nothing Then NewFileStream.Close()      '途中で失敗してもファイルを閉じる
            Beep()
            MessageBox.Show(ex.Message)
            BinaryRead = False
        End Try
    End Function

#End Region

#Region "【３】バイナリデータの書込み"

    ''' <summary>
    ''' Writes every field of 計算条件 to fileName in the layout that BinaryRead reads with filterIndex
    ''' 1, returning True on success.
    ''' </summary>
    Public Function BinaryWrite(ByRef 計算条件 As Class1.計算条件, ByVal fileName As String, ByVal 別名flg As Boolean) As Boolean
        BinaryWrite = True

        Dim NewFileStream As System.IO.FileStream = Nothing
        Dim BinWriter As System.IO.BinaryWriter

        Try
            ' With 別名flg True, CreateNew throws if fileName already exists, so an existing file is
            ' not overwritten; otherwise Create makes the file or truncates it.
            If 別名flg = True Then
                NewFileStream = New System.IO.FileStream(fileName, IO.FileMode.CreateNew)
            Else
                NewFileStream = New System.IO.FileStream(fileName, IO.FileMode.Create)
            End If
            BinWriter = New System.IO.BinaryWriter(NewFileStream)

            ' Each Write overload follows the field's declared type, so the order and types here
            ' fix the file format; any change must be made in BinaryRead's filterIndex 1 branch
            ' too.
            BinWriter.Write(計算条件.擁壁名称)
            BinWriter.Write(計算条件.裏込土.種別)
            BinWriter.Write(計算条件.裏込土.土質名)
            BinWriter.Write(計算条件.裏込土.γ)
            BinWriter.Write(計算条件.裏込土.φ)
            BinWriter.Write(計算条件.裏込土.ｃ)
            BinWriter.Write(計算条件.支持地盤.種別)
            BinWriter.Write(計算条件.支持地盤.土質名)
            BinWriter.Write(計算条件.支持地盤.ｑａ)
            BinWriter.Write(計算条件.支持地盤.μ)
            BinWriter.Write(計算条件.支持地盤.Ｃb)
            ' The seismic fields sit right after the bearing soil here, whereas the older layout
            ' places them after the wall name near the end.
            BinWriter.Write(計算条件.地震荷重.地震規模)
            BinWriter.Write(計算条件.地震荷重.地盤種別)
            BinWriter.Write(計算条件.地震荷重.地域区分)
            BinWriter.Write(計算条件.地震荷重.κh)
            BinWriter.Write(計算条件.擁壁形状.天幅)
            BinWriter.Write(計算条件.擁壁形状.底幅)
            BinWriter.Write(計算条件.擁壁形状.壁高)
            BinWriter.Write(計算条件.擁壁形状.前Ｎ)
            BinWriter.Write(計算条件.擁壁形状.背Ｎ)
            BinWriter.Write(計算条件.擁壁形状.平坦)
            BinWriter.Write(計算条件.擁壁形状.盛高)
            BinWriter.Write(計算条件.擁壁形状.盛Ｎ)
            BinWriter.Write(計算条件.上載荷重.qⅠ)
            BinWriter.Write(計算条件.上載荷重.qⅡ)
            BinWriter.Write(計算条件.上載荷重.qⅢ)
            BinWriter.Write(計算条件.Con.γｃ)
            BinWriter.Write(計算条件.Con.σck)
            BinWriter.Write(計算条件.指針)

            NewFileStream.Close()
            BinWriter.Close()

            NewFileStream.Dispose()
            BinWriter.Dispose()

        Catch ex As Exception
            ' A partly written file can remain on disk after a failure, since only the stream is
            ' closed.
            If NewFileStream IsNot Nothing Then NewFileStream.Close()      '途中で失敗してもファイルを閉じる
            Beep()
            MessageBox.Show(ex.Message)
            BinaryWrite = False
        End Try
    End Function

#End Region

End Module
