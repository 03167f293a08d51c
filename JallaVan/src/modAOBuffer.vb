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
        Dim errCode As Integer
        Dim done As Integer = 0
        Try
            If colAOBuffer.Count > 0 Then

                Dim obj As clsAOBuffer
                For Each obj In colAOBuffer
                    With obj
                        ' Date comes from IDate and time of day from ImportT, shifted back by
                        ' HourAdj hours; the date moves with the shift.
                        Dim t As Date = .IDate.Date.Add(.ImportT.TimeOfDay).AddHours(-HourAdj)
                        ret = SendTrade(.key, .price, 0, 0, 0, _
                       0, 0, 1000, .qty, 0, t.Year, t.Month, t.Day, _
                       t.Hour, .ImportT.Minute, .ImportT.Second, errCode)
                        done += 1

                        writeSendTradeLog("ticker:" & .key & ",Trade:" & .price & ",tvolume:" & .qty & ",cvolume:" & _
                         0 & ",iHour:" & t.Hour & _
                          ",iMinutes:" & .ImportT.Minute & ",iSecond:" & .ImportT.Second & ",errCode:" & errCode)
                    End With

                Next
                ' Replaced only after every trade is sent; if any send or log call throws, only
                ' the trades not yet sent are kept for the next call.
                colAOBuffer = New Collection

            End If
        Catch e As Exception
            Dim kept As New Collection
            For i As Integer = done + 1 To colAOBuffer.Count
                kept.Add(colAOBuffer(i))
            Next
            colAOBuffer = kept
        End Try

    End Sub
End Module
