Module modAOBuffer
    Public colAOBuffer As New Collection
    Public Sub InsertToAOBuffer(ByVal key As String, ByVal Price As Integer, ByVal Qty As Integer, ByVal IDate As Date, ByVal ImportTime As Date)
        Try
            Dim obj As New clsAOBuffer
            obj.key = key
            obj.price = Price
            obj.qty = Qty
            obj.IDate = IDate
            obj.ImportT = ImportTime
            colAOBuffer.Add(obj)
        Catch e As Exception

        End Try
    End Sub

    Public Sub SendAOBufferToMetaStock()
        Dim ret As Integer
        Try
            If colAOBuffer.Count > 0 Then

                Dim obj As clsAOBuffer
                For Each obj In colAOBuffer
                    With obj
                        ' Date comes from IDate, but time of day from ImportT, hour shifted by
                        ' HourAdj.
                        ret = SendTrade(.key, .price, 0, 0, 0, _
                       0, 0, 1000, .qty, 0, .IDate.Year, .IDate.Month, .IDate.Day, _
                       .ImportT.Hour - HourAdj, .ImportT.Minute, .ImportT.Second, 0)

                        writeSendTradeLog("ticker:" & .key & ",Trade:" & .price & ",tvolume:" & .qty & ",cvolume:" & _
                         0 & ",iHour:" & .ImportT.Hour - HourAdj & _
                          ",iMinutes:" & .ImportT.Minute & ",iSecond:" & .ImportT.Second & ",errCode:" & 0)
                    End With

                Next
                ' Replaced only after every trade is sent; if any send or log call throws, the
                ' whole buffer is kept, so trades already sent go out again next call.
                colAOBuffer = New Collection

            End If
        Catch e As Exception

        End Try

    End Sub
End Module
