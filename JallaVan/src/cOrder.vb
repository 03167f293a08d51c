' Holds one futures order, and in shared state keeps lists that sort orders by stage. createOrder
' turns a "|"-delimited server line into a cOrder for local ("L") or foreign ("F") futures.
' Callers then file the order with addOrderToCollections under a string key, in one of five stage
' lists per futures type. They read, count or remove it through the matching shared methods, and
' each list is guarded by its own lock object. initCollection must run first, because every list
' is Nothing until then. A separate one-order snapshot, set after an order is entered, lets
' checkDuplicateOrder and createDuplicatedOrderMessage detect and describe a repeat of that order.
Option Strict Off
Option Explicit On
Imports System.Threading
''' <summary>
''' Instances are plain data holders with public fields. Everything Shared (the stage lists, their
''' locks and the duplicate snapshot) is one copy common to all instances and threads.
''' </summary>
Public Class cOrder
    Public accountNo As String = ""
    Public AECode As String = ""
    ''' <summary>
    ''' Only the value 1 is labelled buy by createDuplicatedOrderMessage, and any other value is
    ''' shown as sell. Foreign lines whose side field is not numeric keep this default of 1.
    ''' </summary>
    Public buy As Long = 1
    Public executedPrice As Double = 0
    Public executedTime As String = ""
    Public inputBy As String = ""
    ''' <summary>
    ''' Both createOrder branches convert field 0 with an unguarded CLng, so a line whose order
    ''' number is not numeric throws out of createOrder.
    ''' </summary>
    Public orderNo As Long = 1
    Public orderTime As String = ""
    Public orderQuantity As Long = 1
    ''' <summary>
    ''' Both parsing branches fall back to OURLIMITORDER (2) when the type field is not numeric,
    ''' which matches this default.
    ''' </summary>
    Public orderType As Long = 2 'our limit or our auction
    Public message As String = ""
    Public partialQuantity As Long = 0
    Public price As Double = 0
    Public contractCode As String = ""
    Public contractTradeCode As String
    Public contractName As String
    Public contractMonth As Integer
    Public contractYear As Integer
    ''' <summary>
    ''' For foreign orders, createOrder replaces a zero reference with the order number.
    ''' createDuplicatedOrderMessage matches done orders by this field against the snapshot's order
    ''' number.
    ''' </summary>
    Public referenceNo As Long = 0
    ''' <summary>
    ''' Local orders store two raw fields joined together (fields 9 and 13), while foreign orders
    ''' store field 7 as received. ToString writes it back as a single field.
    ''' </summary>
    Public status As String = ""
    Public withdrawnBy As String = ""
    Public withdrawnRequestTime As String
    Public isOCO As Boolean = False
    Public OCOKey As String

    ''' <summary>
    ''' createOrder sets this to the type passed in, but only for "L" or "F"; for any other type it
    ''' stays Nothing.
    ''' </summary>
    Public futuresType As String
    Public send As Boolean

    ''' <summary>
    ''' Set when the instance is constructed, so an order built by createOrder carries the moment it
    ''' was parsed until a caller overwrites it.
    ''' </summary>
    Public placeTime As Date = Now() 'the time odr is sent to server (not the orderTime)

    'for local futures
    Public Shared pendingCollection As Collection
    ''' <summary>
    ''' Each stage list is a VB Collection of cOrder items keyed by a caller-chosen string. Keys are
    ''' unique within one list, and positions are 1-based and shift down when an earlier item is
    ''' removed.
    ''' </summary>
    Public Shared outstandingCollection As Collection
    Public Shared needApprovalCollection As Collection
    Public Shared doneCollection As Collection
    Public Shared amendCollection As Collection
    ''' <summary>
    ''' initCollection creates these two lists, but they have no lock object here and are not
    ''' reached by the locked add, get, count or remove methods.
    ''' </summary>
    Public Shared JustSentCollection As Collection
    Public Shared NotifiedOrderCollection As Collection

    'for forex futures
    Public Shared pendingCollectionFF As Collection
    ''' <summary>
    ''' Foreign futures keep a parallel set of five lists, chosen whenever futuresType equals
    ''' FUTURESTYPE_FOREIGN_FUTURES, each with its own lock below.
    ''' </summary>
    Public Shared outstandingCollectionFF As Collection
    Public Shared needApprovalCollectionFF As Collection
    Public Shared doneCollectionFF As Collection
    Public Shared amendCollectionFF As Collection

    ''' <summary>
    ''' The snapshot holds only account, contract, side, price, quantity and order number. It is
    ''' Nothing until setDuplicateOrder is first called, and until then duplicate checks answer
    ''' False.
    ''' </summary>
    Protected Shared duplicateOrder As cOrder
    ''' <summary>
    ''' Each new snapshot resets this to False, and only setJustEnteredOrderAsCancel sets it to
    ''' True, for the snapshot's own order number. It decides whether createDuplicatedOrderMessage
    ''' looks in the done list or in the pending and outstanding lists.
    ''' </summary>
    Protected Shared isLastEnteredOrderCancelled As Boolean

    'status
    Public Const PENDING As Integer = 1
    ''' <summary>
    ''' These values also act as the list selector. orderType 1 to 5 picks pending, outstanding,
    ''' need-approval, done or amend in the add, get, count and remove methods. isOrderExist uses
    ''' the same numbers for its collectionType.
    ''' </summary>
    Public Const OUTSTANDING As Integer = 2
    Public Const NEEDAPPROVAL As Integer = 3
    Public Const DONE As Integer = 4
    Public Const AMEND As Integer = 5

    'futures type
    Public Const FUTURESTYPE_LOCAL_FUTURES As String = "L"
    ''' <summary>
    ''' createOrder and every list method compare futuresType with these two exact strings,
    ''' case-sensitively. A value such as "l" or "F " matches neither and is ignored.
    ''' </summary>
    Public Const FUTURESTYPE_FOREIGN_FUTURES As String = "F"

    'our order window only has 2 order:our limit order, our auction order
    Public Const OURLIMITORDER As Integer = 2
    ''' <summary>
    ''' OURLIMITORDER is also the fallback order type when a server line carries a type field that
    ''' is not numeric.
    ''' </summary>
    Public Const OURAUCTIONORDER As Integer = 3

    'function in foreign futures
    'PE(Place Entry), OP(Open), OR(Rejected), PD(Partial Done), DN(Done), PW(Place Withdrawal), WP(Withdrawal Pending), WD(Withdrawal Done), RJ(Reject)
    Public Const FF_PE As String = "PE"
    ''' <summary>
    ''' createOrder stores the foreign status field as received and does not check it against these
    ''' codes.
    ''' </summary>
    Public Const FF_OP As String = "OP"
    Public Const FF_OR As String = "OR"
    Public Const FF_PD As String = "PD"
    Public Const FF_DN As String = "DN"
    Public Const FF_PW As String = "PW"
    Public Const FF_WP As String = "WP"
    Public Const FF_WD As String = "WD"
    Public Const FF_RJ As String = "RJ"

    'message
    Public Const MGMG As String = "MGMG"
    ''' <summary>
    ''' createOrder never checks a status against these codes.
    ''' </summary>
    Public Const OPNO As String = "OPNO"
    Public Const PANO As String = "PANO"
    Public Const OPOG As String = "OPOG"
    Public Const OSOG As String = "OSOG"
    Public Const RJOG As String = "RJOG"
    Public Const PWOG As String = "PWOG"
    Public Const WDOG As String = "WDOG"
    Public Const PDOG As String = "PDOG"
    Public Const DNOG As String = "DNOG"

    ''' <summary>
    ''' DELIMITER separates fields both when createOrder splits a line and when ToString builds one.
    ''' A "|" inside any field value would shift every later field by one position.
    ''' </summary>
    Protected Const DELIMITER As String = "|"

    ''' <summary>
    ''' This is the number of milliseconds (5000, so 5 seconds) that the add, get, count and remove
    ''' methods wait for a list's lock before giving up silently.
    ''' </summary>
    Private Shared _lockWaitTime As Integer = 5000

    ''' <summary>
    ''' There is one lock object per local list, and each method takes only the lock of the single
    ''' list it touches. Code that changes a list outside these methods needs the matching lock to
    ''' stay consistent with them.
    ''' </summary>
    Private Shared _pendingLock As New Object
    Private Shared _outstandingLock As New Object
    Private Shared _NALock As New Object
    Private Shared _doneLock As New Object
    Private Shared _amendLock As New Object

    ''' <summary>
    ''' The foreign futures locks are paired with the FF lists in the same way, so local and foreign
    ''' lists never block each other.
    ''' </summary>
    Private Shared _pendingLockFF As New Object
    Private Shared _outstandingLockFF As New Object
    Private Shared _NALockFF As New Object
    Private Shared _doneLockFF As New Object
    Private Shared _amendLockFF As New Object

    ''' <summary>
    ''' Creates empty lists for both futures types plus the two notification lists. Calling it again
    ''' replaces every list with a new empty one, so all stored orders are dropped.
    ''' </summary>
    Public Shared Sub initCollection()
        'for local futures
        pendingCollection = New Collection
        outstandingCollection = New Collection
        needApprovalCollection = New Collection
        doneCollection = New Collection
        amendCollection = New Collection

        'for foreign futures
        pendingCollectionFF = New Collection
        outstandingCollectionFF = New Collection
        needApprovalCollectionFF = New Collection
        doneCollectionFF = New Collection
        amendCollectionFF = New Collection

        'for Telekurs order just sent or notified in confirmation notification
        JustSentCollection = New Collection
        NotifiedOrderCollection = New Collection
    End Sub

    ''' <summary>
    ''' Builds an order from one server line by reading fields by position. A line with fewer fields
    ''' than its branch reads (18 for local, 22 for foreign) raises IndexOutOfRangeException, which
    ''' is not caught here. An unknown futuresType returns an order left at its defaults. rawString
    ''' is ByRef but is only read.
    ''' </summary>
    Public Shared Function createOrder(ByRef rawString As String, ByVal futuresType As String) As cOrder

        Dim tempOrder As New cOrder

        Dim itmArr() As String

        ' Split keeps empty fields, so "5||X" gives three items with an empty middle one. A blank
        ' field therefore still holds its position.
        itmArr = Split(rawString, DELIMITER)

        Dim tmpStatus As String
        Dim tmpOrderStatus As String


        ' The local layout is: 0 order no, 1 account, 2 contract, 3 order time, 4 side, 5 price, 6
        ' quantity, 7 partial quantity, 8 executed time, 9 and 13 status parts, 10 AE code, 11
        ' reference, 12 executed price, 14 input by, 15 withdrawn by, 16 order type, 17 message.
        If futuresType = FUTURESTYPE_LOCAL_FUTURES Then
            With tempOrder
                .orderNo = CLng(itmArr(0))
                ' The account is upper-cased here for local orders only, and foreign orders keep
                ' field 18 as sent. checkDuplicateOrder compares accounts case-insensitively
                ' either way.
                .accountNo = UCase(itmArr(1))
                .contractCode = itmArr(2)
                If itmArr(3).Trim.Length > 0 Then
                    Try
                        ' The exact pattern expects a month, day and year, two spaces, then h:m:s
                        ' and AM/PM, and AllowWhiteSpaces also accepts extra blanks. On success
                        ' only the time survives, reformatted to two-digit parts. For example, a
                        ' time part of "9:5:3 AM" becomes "09:05:03 AM" and the date is dropped.
                        .orderTime = Date.ParseExact(itmArr(3), "MM/d/yyyy  h\:m\:s tt", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.AllowWhiteSpaces).ToString("hh\:mm\:ss tt", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                    Catch ex As Exception
                        ' Text that does not fit the pattern is kept unchanged rather than failing
                        ' the whole line. orderTime may therefore hold either the reformatted time
                        ' or the server's raw text.
                        .orderTime = itmArr(3)
                    End Try
                Else
                    ' A blank field is copied as it is, so orderTime can be empty or only spaces.
                    .orderTime = itmArr(3)
                End If
                ' Unlike the foreign branch, the numeric fields here are converted without an
                ' IsNumeric check. A side, price or quantity that is not numeric throws out of
                ' createOrder, and CInt limits these values to the Integer range before they are
                ' stored in Long fields.
                .buy = CInt(itmArr(4))
                .price = CDbl(itmArr(5))
                .orderQuantity = CInt(itmArr(6))
                .partialQuantity = CInt(itmArr(7))
                If itmArr(8).Trim.Length > 0 Then
                    Try
                        ' The executed time gets the same parse-or-keep-raw treatment as the order
                        ' time.
                        .executedTime = Date.ParseExact(itmArr(8), "MM/d/yyyy  h\:m\:s tt", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.AllowWhiteSpaces).ToString("hh\:mm\:ss tt", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                    Catch ex As Exception
                        .executedTime = itmArr(8)
                    End Try
                Else
                    .executedTime = itmArr(8)
                End If
                ' The status comes from two separate fields, so the first part is held here until
                ' field 13 is read.
                tmpOrderStatus = itmArr(9)
                .AECode = itmArr(10)
                ' CInt is used here, so a reference number outside the Integer range raises
                ' OverflowException out of createOrder.
                .referenceNo = CInt(itmArr(11))
                .executedPrice = CDbl(itmArr(12))
                tmpStatus = itmArr(13)
                .inputBy = itmArr(14)
                .withdrawnBy = itmArr(15)
                ' An order type that is not numeric, or is empty, falls back to OURLIMITORDER (2).
                If IsNumeric(itmArr(16)) Then
                    .orderType = CInt(itmArr(16))
                Else
                    .orderType = cOrder.OURLIMITORDER
                End If

                .message = itmArr(17)
                ' The two parts are joined in field order, so parts "AB" and "CD" give the status
                ' "ABCD".
                .status = tmpOrderStatus & tmpStatus
                .futuresType = futuresType
            End With
        ElseIf futuresType = FUTURESTYPE_FOREIGN_FUTURES Then
            With tempOrder
                ' The foreign layout is: 0 order no, 1 reference, 2 contract name, 3 trade code, 4
                ' month, 5 year, 6 contract code, 7 status, 8 side, 9 quantity, 10 partial, 11
                ' price, 12 executed price, 13 order type, 14 executed time, 15 withdrawal request
                ' time, 16 order time, 17 message, 18 account, 19 input by, 20 withdrawn by, 21 AE
                ' code.
                .orderNo = CLng(itmArr(0))
                .referenceNo = CLng(itmArr(1))
                ' A zero reference is replaced by the order number. For example, order 123 with
                ' reference 0 ends with referenceNo 123.
                If .referenceNo = 0 Then
                    .referenceNo = .orderNo
                End If
                .contractName = itmArr(2)
                .contractTradeCode = itmArr(3)
                ' From here on, each numeric field is converted only if IsNumeric accepts it;
                ' otherwise the field keeps its initial value. A blank month and year stay 0, a
                ' blank side stays 1 and a blank quantity stays 1.
                If IsNumeric(itmArr(4)) Then
                    .contractMonth = CInt(itmArr(4))
                End If
                If IsNumeric(itmArr(5)) Then
                    .contractYear = CInt(itmArr(5))
                End If
                ' The contract code is upper-cased for foreign orders, while the local branch
                ' stores field 2 unchanged. checkDuplicateOrder compares contract codes
                ' case-sensitively.
                .contractCode = UCase(itmArr(6))
                ' The foreign status is one raw field, unlike the two-part local status.
                .status = itmArr(7)
                If IsNumeric(itmArr(8)) Then
                    .buy = CInt(itmArr(8))
                End If
                If IsNumeric(itmArr(9)) Then
                    .orderQuantity = CInt(itmArr(9))
                End If
                If IsNumeric(itmArr(10)) Then
                    .partialQuantity = CInt(itmArr(10))
                End If
                If IsNumeric(itmArr(11)) Then
                    .price = CDbl(itmArr(11))
                End If
                If IsNumeric(itmArr(12)) Then
                    .executedPrice = CDbl(itmArr(12))
                End If
                If IsNumeric(itmArr(13)) Then
                    .orderType = CInt(itmArr(13))
                Else
                    .orderType = cOrder.OURLIMITORDER
                End If
                'try to parse the date string to MMM d yyyy  h\:mtt
                Try
                    If itmArr(14).Trim.Length > 0 Then
                        ' Foreign times use a month-name pattern with hours and minutes but no
                        ' seconds, so a parsed value always shows 00 seconds. For example, a time
                        ' part of "2:07PM" becomes "02:07:00 PM". Text that fails to parse is kept
                        ' raw, as for local orders.
                        .executedTime = Date.ParseExact(itmArr(14), "MMM d yyyy  h\:mtt", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.AllowWhiteSpaces).ToString("hh\:mm\:ss tt", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                    Else
                        .executedTime = itmArr(14)
                    End If
                Catch ex As Exception
                    .executedTime = itmArr(14)
                End Try
                Try
                    If itmArr(15).Trim.Length > 0 Then
                        ' The withdrawal request time is parsed the same way, and createOrder
                        ' fills it only for foreign orders.
                        .withdrawnRequestTime = Date.ParseExact(itmArr(15), "MMM d yyyy  h\:mtt", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.AllowWhiteSpaces).ToString("hh\:mm\:ss tt", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                    Else
                        .withdrawnRequestTime = itmArr(15)
                    End If
                Catch ex As Exception
                    .withdrawnRequestTime = itmArr(15)
                End Try
                Try
                    If itmArr(16).Trim.Length > 0 Then
                        .orderTime = Date.ParseExact(itmArr(16), "MMM d yyyy  h\:mtt", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.AllowWhiteSpaces).ToString("hh\:mm\:ss tt", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                    Else
                        .orderTime = itmArr(16)
                    End If
                Catch ex As Exception
                    .orderTime = itmArr(16)
                End Try
                ' In this layout, message, account, input-by, withdrawn-by and AE code follow the
                ' three time fields, in a different order from the local layout.
                .message = itmArr(17)
                .accountNo = itmArr(18)
                .inputBy = itmArr(19)
                .withdrawnBy = itmArr(20)
                .AECode = itmArr(21)
                .futuresType = futuresType
            End With
        End If
        ' The same new instance is returned from either branch. Nothing is put into any list here;
        ' that is left to addOrderToCollections.
        Return tempOrder
    End Function

    ''' <summary>
    ''' Writes 18 fields in a layout that differs from the local input createOrder reads. Status is
    ''' one field at position 9, input-by and the fields after it sit one position earlier, and
    ''' futuresType is inserted before message. Numbers are converted with the current culture's
    ''' default formatting.
    ''' </summary>
    Public Overrides Function ToString() As String
        'order no|account no|contract code|order time|buy/sell|price|quantity|partial quantity|executed time|status|AE code|reference no|executed price|Input By|withdrawn by|ordertype|futures type|message
        Return orderNo & DELIMITER & accountNo & DELIMITER & contractCode & DELIMITER & orderTime & DELIMITER & buy & DELIMITER & price & DELIMITER & orderQuantity & DELIMITER & partialQuantity & DELIMITER & executedTime & DELIMITER & status & DELIMITER & AECode & DELIMITER & referenceNo & DELIMITER & executedPrice & DELIMITER & inputBy & DELIMITER & withdrawnBy & DELIMITER & orderType & DELIMITER & futuresType & DELIMITER & message
    End Function

    ''' <summary>
    ''' Reports whether the chosen list has a key equal to the decimal text of orderNo, with
    ''' collectionType using the same 1 to 5 numbering as the status constants. An order filed under
    ''' any other key is reported missing. Unlike the other accessors, it waits on the lock with
    ''' SyncLock for as long as needed instead of giving up after _lockWaitTime.
    ''' </summary>
    Public Shared Function isOrderExist(ByVal futuresType As String, ByVal collectionType As Integer, ByVal orderNo As Integer) As Boolean
        Dim result As Boolean = False
        Dim orderNoValue As Object
        Try
            If futuresType = FUTURESTYPE_LOCAL_FUTURES Then
                If collectionType = 1 Then
                    SyncLock _pendingLock
                        ' The lookup matters only for whether it throws: a missing key makes
                        ' Collection raise ArgumentException, which is caught below as "not
                        ' found". Reading .orderNo from an item typed Object is late-bound, which
                        ' Option Strict Off permits.
                        orderNoValue = pendingCollection(CStr(orderNo)).orderNo
                    End SyncLock
                ElseIf collectionType = 2 Then
                    SyncLock _outstandingLock
                        orderNoValue = outstandingCollection(CStr(orderNo)).orderNo
                    End SyncLock
                ElseIf collectionType = 3 Then
                    SyncLock _NALock
                        orderNoValue = needApprovalCollection(CStr(orderNo)).orderNo
                    End SyncLock
                ElseIf collectionType = 4 Then
                    SyncLock _doneLock
                        orderNoValue = doneCollection(CStr(orderNo)).orderNo
                    End SyncLock
                ElseIf collectionType = 5 Then
                    SyncLock _amendLock
                        orderNoValue = amendCollection(CStr(orderNo)).orderNo
                    End SyncLock
                End If
                ' This line is reached only if no lookup above threw.
                result = True
            ElseIf futuresType = FUTURESTYPE_FOREIGN_FUTURES Then
                If collectionType = 1 Then
                    SyncLock _pendingLockFF
                        orderNoValue = pendingCollectionFF(CStr(orderNo)).orderNo
                    End SyncLock
                ElseIf collectionType = 2 Then
                    SyncLock _outstandingLockFF
                        orderNoValue = outstandingCollectionFF(CStr(orderNo)).orderNo
                    End SyncLock
                ElseIf collectionType = 3 Then
                    SyncLock _NALockFF
                        orderNoValue = needApprovalCollectionFF(CStr(orderNo)).orderNo
                    End SyncLock
                ElseIf collectionType = 4 Then
                    SyncLock _doneLockFF
                        orderNoValue = doneCollectionFF(CStr(orderNo)).orderNo
                    End SyncLock
                ElseIf collectionType = 5 Then
                    SyncLock _amendLockFF
                        orderNoValue = amendCollectionFF(CStr(orderNo)).orderNo
                    End SyncLock
                End If
                result = True
            End If
        Catch ex As ArgumentException
            result = False
        Catch outOfRange As System.IndexOutOfRangeException
            result = False
        End Try


        Return result
    End Function

    ''' <summary>
    ''' Records the order just entered as the snapshot for later duplicate checks, and clears the
    ''' cancelled flag. It copies six fields into a new cOrder, so later changes to originalOrder do
    ''' not reach the snapshot. Only one snapshot exists, and each call replaces the previous one.
    ''' </summary>
    Public Shared Sub setDuplicateOrder(ByRef originalOrder As cOrder)
        duplicateOrder = New cOrder
        duplicateOrder.accountNo = originalOrder.accountNo
        duplicateOrder.contractCode = originalOrder.contractCode
        duplicateOrder.buy = originalOrder.buy
        duplicateOrder.price = originalOrder.price
        duplicateOrder.orderQuantity = originalOrder.orderQuantity
        duplicateOrder.orderNo = originalOrder.orderNo
        isLastEnteredOrderCancelled = False
    End Sub

    ''' <summary>
    ''' Builds the same snapshot from separate values. The account is upper-cased, and the Decimal
    ''' price is widened to Double for storage. A later check with the same Decimal price converts
    ''' it the same way, so 12.5 matches 12.5.
    ''' </summary>
    Public Shared Sub setDuplicateOrder(ByVal account As String, ByVal contract As String, ByVal buy As Integer, ByVal price As Decimal, ByVal quantity As Long, ByVal orderNo As Long)
        duplicateOrder = New cOrder
        duplicateOrder.accountNo = UCase(account)
        duplicateOrder.contractCode = contract
        duplicateOrder.buy = buy
        duplicateOrder.price = price
        duplicateOrder.orderQuantity = quantity
        duplicateOrder.orderNo = orderNo
        isLastEnteredOrderCancelled = False
    End Sub

    ''' <summary>
    ''' Compares the order with the snapshot on account (ignoring case), contract code
    ''' (case-sensitive), side, price and quantity. The order number is not compared, so two orders
    ''' that differ only in order number match. Because And does not short-circuit, every comparison
    ''' is evaluated, and a Nothing lastOrder throws out of this overload.
    ''' </summary>
    Public Shared Function checkDuplicateOrder(ByRef lastOrder As cOrder) As Boolean
        'if it's a duplicate order, then return 1, else return 0
        If IsNothing(duplicateOrder) Then
            Return False
        Else
            ' For example, a snapshot with account "ab12", contract X, side 1, price 100 and
            ' quantity 5 matches an order with account "AB12" and the same four other values, but
            ' not one with quantity 6.
            If UCase(duplicateOrder.accountNo) = UCase(lastOrder.accountNo) And _
               duplicateOrder.contractCode = lastOrder.contractCode And _
               duplicateOrder.buy = lastOrder.buy And _
               duplicateOrder.price = lastOrder.price And _
               duplicateOrder.orderQuantity = lastOrder.orderQuantity Then

                Return True
            End If
            Return False
        End If
    End Function

    ''' <summary>
    ''' This overload runs the same check on separate values. Any exception during the check returns
    ''' True, which the caller receives as a possible duplicate.
    ''' </summary>
    Public Shared Function checkDuplicateOrder(ByVal account As String, ByVal contract As String, ByVal buy As Integer, ByVal price As Decimal, ByVal quantity As Long) As Boolean
        'if it's a duplicate order, then return 1, else return 0
        Try
            If IsNothing(duplicateOrder) Then
                Return False
            Else
                If UCase(duplicateOrder.accountNo) = UCase(account) And _
                   duplicateOrder.contractCode = contract And _
                   duplicateOrder.buy = buy And _
                   duplicateOrder.price = price And _
                   duplicateOrder.orderQuantity = quantity Then

                    Return True
                End If
                Return False
            End If
        Catch ex As Exception 'something wrong, i.e. response to wntr och ntr never or with wrong contents from server
            ' just return true
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Marks the snapshot's order as cancelled only when orderNo equals the snapshot's order
    ''' number; with no snapshot or a different number the call does nothing. The flag makes
    ''' createDuplicatedOrderMessage look for the order's time in the done list by reference number.
    ''' </summary>
    Public Shared Sub setJustEnteredOrderAsCancel(ByVal orderNo As Integer)
        If Not IsNothing(duplicateOrder) Then
            If orderNo = duplicateOrder.orderNo Then
                isLastEnteredOrderCancelled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' This builds the warning text from the values passed in. Only the order number and time come
    ''' from the stored order, and only local futures lists are searched for the time. Each list's
    ''' lock is held while that list is searched.
    ''' </summary>
    Public Shared Function createDuplicatedOrderMessage(ByVal account As String, ByVal contract As String, ByVal buy As Integer, ByVal price As Decimal, ByVal quantity As Long) As String

        ' result stays Nothing when there is no snapshot, or when an exception occurs before the
        ' text is started, so callers get Nothing in those cases.
        Dim result As String
        Dim typeOfOrder As String
        ' This is filled only when a matching order's orderTime parses, and foundDateTime records
        ' that, since a Date has no empty value.
        Dim orderDateTime As Date
        Dim foundDateTime As Boolean

        Try
            If Not IsNothing(duplicateOrder) Then
                ' Only 1 is labelled buy; every other side value, including 0 and 2, is labelled
                ' sell.
                If buy = 1 Then
                    typeOfOrder = langString(44) 'buy
                Else
                    typeOfOrder = langString(45) 'sell
                End If
                If isLastEnteredOrderCancelled Then
                    'search in done collection
                    SyncLock _doneLock
                        ' A cancelled order is matched by referenceNo against the snapshot's order
                        ' number, not by its own orderNo. The search stops at the first match even
                        ' if that match's time does not parse.
                        For Each anOrder As cOrder In cOrder.doneCollection
                            If anOrder.referenceNo = duplicateOrder.orderNo Then
                                Try
                                    ' orderTime usually holds the "hh:mm:ss tt" text produced by
                                    ' createOrder. Date.Parse fills in the current date for a
                                    ' time-only string, so the date shown is today's, not
                                    ' necessarily the order's.
                                    orderDateTime = Date.Parse(anOrder.orderTime)
                                    foundDateTime = True
                                Catch ex As Exception

                                End Try
                                Exit For
                            End If
                        Next
                    End SyncLock
                Else
                    SyncLock _pendingLock
                        ' Pending is searched first, and outstanding only if pending gave no
                        ' parsable time. The two locks are taken one after another, never nested.
                        For Each anOrder As cOrder In cOrder.pendingCollection
                            If anOrder.orderNo = duplicateOrder.orderNo Then
                                Try
                                    orderDateTime = Date.Parse(anOrder.orderTime)
                                    foundDateTime = True
                                Catch ex As Exception

                                End Try
                                Exit For
                            End If
                        Next
                    End SyncLock
                    ' A pending match whose time fails to parse also leads here, because
                    ' foundDateTime is still False.
                    If Not foundDateTime Then
                        SyncLock _outstandingLock
                            For Each anOrder As cOrder In cOrder.outstandingCollection
                                If anOrder.orderNo = duplicateOrder.orderNo Then
                                    Try
                                        orderDateTime = Date.Parse(anOrder.orderTime)
                                        foundDateTime = True
                                    Catch ex As Exception

                                    End Try
                                    Exit For
                                End If
                            Next
                        End SyncLock
                    End If
                End If

                result = langString(193) & vbCrLf & vbCrLf   'Potential duplicated order:
                ' The order-number line appears only for positive numbers, and the date line only
                ' when a time was parsed. A snapshot with order number 0 and no match yields just
                ' the heading, the five value lines and the closing prompt.
                If duplicateOrder.orderNo > 0 Then
                    result &= langString(194) & ": " & duplicateOrder.orderNo & vbCrLf 'Order No
                End If
                If foundDateTime Then
                    ' The Date is turned into text with the current culture's default date and
                    ' time format.
                    result &= langString(195) & ": " & orderDateTime & vbCrLf 'Order Date
                End If
                ' Price and quantity use default conversions, so the Decimal price keeps the scale
                ' it was given: 12.50 prints as 12.50.
                result &= langString(187) & ": " & account & vbCrLf & _
                          langString(145) & ": " & contract & vbCrLf & _
                          langString(44) & "/" & langString(45) & ": " & typeOfOrder & vbCrLf & _
                          langString(137) & ": " & price & vbCrLf & _
                          langString(189) & ": " & quantity & vbCrLf & vbCrLf & _
                          langString(39)  'please click "OK" to continue


            End If
        Catch ex As Exception

        End Try

        ' After an exception, result holds the text built so far, or Nothing if it had not been
        ' started.
        Return result
    End Function

    ''' <summary>
    ''' Files odr under key in the list chosen by futuresType and orderType. If the lock is not
    ''' obtained within _lockWaitTime, or Add fails (for a key already in that list, or before
    ''' initCollection has run), the order is not added and the caller is not told. Unknown type
    ''' values do nothing.
    ''' </summary>
    Public Shared Sub addOrderToCollections(ByVal futuresType As String, ByVal odr As cOrder, ByVal key As String, ByVal orderType As Integer)
        If futuresType = FUTURESTYPE_LOCAL_FUTURES Then
            If orderType = PENDING Then
                Try
                    ' Monitor.Exit sits in the inner Finally, so it runs only when TryEnter
                    ' succeeded. Releasing a lock that was never taken would throw
                    ' SynchronizationLockException.
                    If Monitor.TryEnter(_pendingLock, _lockWaitTime) Then
                        Try
                            ' Collection.Add throws on a duplicate key and leaves the earlier
                            ' order in place, and the empty Catch discards that error.
                            pendingCollection.Add(odr, key)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_pendingLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = NEEDAPPROVAL Then
                Try
                    If Monitor.TryEnter(_NALock, _lockWaitTime) Then
                        Try
                            needApprovalCollection.Add(odr, key)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_NALock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = OUTSTANDING Then
                Try
                    If Monitor.TryEnter(_outstandingLock, _lockWaitTime) Then
                        Try
                            outstandingCollection.Add(odr, key)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_outstandingLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = DONE Then
                Try
                    If Monitor.TryEnter(_doneLock, _lockWaitTime) Then
                        Try
                            doneCollection.Add(odr, key)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_doneLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = AMEND Then
                Try
                    If Monitor.TryEnter(_amendLock, _lockWaitTime) Then
                        Try
                            amendCollection.Add(odr, key)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_amendLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            End If
        ElseIf futuresType = FUTURESTYPE_FOREIGN_FUTURES Then
            ' The foreign branch repeats the five cases against the FF lists, each guarded by its
            ' own FF lock.
            If orderType = PENDING Then
                Try
                    If Monitor.TryEnter(_pendingLockFF, _lockWaitTime) Then
                        Try
                            pendingCollectionFF.Add(odr, key)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_pendingLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = NEEDAPPROVAL Then
                Try
                    If Monitor.TryEnter(_NALockFF, _lockWaitTime) Then
                        Try
                            needApprovalCollectionFF.Add(odr, key)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_NALockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = OUTSTANDING Then
                Try
                    If Monitor.TryEnter(_outstandingLockFF, _lockWaitTime) Then
                        Try
                            outstandingCollectionFF.Add(odr, key)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_outstandingLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = DONE Then
                Try
                    If Monitor.TryEnter(_doneLockFF, _lockWaitTime) Then
                        Try
                            doneCollectionFF.Add(odr, key)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_doneLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = AMEND Then
                Try
                    If Monitor.TryEnter(_amendLockFF, _lockWaitTime) Then
                        Try
                            amendCollectionFF.Add(odr, key)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_amendLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the order stored under key, or Nothing in three cases: the key is absent, the lock
    ''' is not obtained in time, or the type values match no case, so the function ends without a
    ''' Return. Pass a String here, because an Integer argument binds to the index overload.
    ''' </summary>
    Public Shared Function getOrderFromCollections(ByVal futuresType As String, ByVal key As String, ByVal orderType As Integer) As cOrder
        If futuresType = FUTURESTYPE_LOCAL_FUTURES Then
            If orderType = PENDING Then

                Try
                    If Monitor.TryEnter(_pendingLock, _lockWaitTime) Then
                        Try
                            ' The value is read first, and then Finally releases the lock before
                            ' the caller receives it. The order returned is the stored instance,
                            ' so a caller changing its fields changes the list's entry without
                            ' holding the lock.
                            Return CType(pendingCollection.Item(key), cOrder)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_pendingLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = NEEDAPPROVAL Then

                Try
                    If Monitor.TryEnter(_NALock, _lockWaitTime) Then
                        Try
                            Return CType(needApprovalCollection.Item(key), cOrder)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_NALock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = OUTSTANDING Then

                Try
                    If Monitor.TryEnter(_outstandingLock, _lockWaitTime) Then
                        Try
                            Return CType(outstandingCollection.Item(key), cOrder)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_outstandingLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = DONE Then

                Try
                    If Monitor.TryEnter(_doneLock, _lockWaitTime) Then
                        Try
                            Return CType(doneCollection.Item(key), cOrder)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_doneLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = AMEND Then

                Try
                    If Monitor.TryEnter(_amendLock, _lockWaitTime) Then
                        Try
                            Return CType(amendCollection.Item(key), cOrder)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_amendLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            End If
        ElseIf futuresType = FUTURESTYPE_FOREIGN_FUTURES Then
            If orderType = PENDING Then

                Try
                    If Monitor.TryEnter(_pendingLockFF, _lockWaitTime) Then
                        Try
                            Return CType(pendingCollectionFF.Item(key), cOrder)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_pendingLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = NEEDAPPROVAL Then

                Try
                    If Monitor.TryEnter(_NALockFF, _lockWaitTime) Then
                        Try
                            Return CType(needApprovalCollectionFF.Item(key), cOrder)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_NALockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = OUTSTANDING Then

                Try
                    If Monitor.TryEnter(_outstandingLockFF, _lockWaitTime) Then
                        Try
                            Return CType(outstandingCollectionFF.Item(key), cOrder)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_outstandingLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = DONE Then

                Try
                    If Monitor.TryEnter(_doneLockFF, _lockWaitTime) Then
                        Try
                            Return CType(doneCollectionFF.Item(key), cOrder)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_doneLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = AMEND Then

                Try
                    If Monitor.TryEnter(_amendLockFF, _lockWaitTime) Then
                        Try
                            Return CType(amendCollectionFF.Item(key), cOrder)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_amendLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            End If
        End If
    End Function

    ''' <summary>
    ''' Reads by position, and index is 1-based: 1 is the oldest order still present and Count is
    ''' the newest. An out-of-range position, a timeout or an unknown type gives Nothing. Positions
    ''' shift after removals, so an index taken from an earlier count may now point at a different
    ''' order.
    ''' </summary>
    Public Shared Function getOrderFromCollections(ByVal futuresType As String, ByVal index As Integer, ByVal orderType As Integer) As cOrder
        If futuresType = FUTURESTYPE_LOCAL_FUTURES Then
            If orderType = PENDING Then

                Try
                    If Monitor.TryEnter(_pendingLock, _lockWaitTime) Then
                        Try
                            Return CType(pendingCollection.Item(index), cOrder)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_pendingLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = NEEDAPPROVAL Then

                Try
                    If Monitor.TryEnter(_NALock, _lockWaitTime) Then
                        Try
                            Return CType(needApprovalCollection.Item(index), cOrder)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_NALock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = OUTSTANDING Then

                Try
                    If Monitor.TryEnter(_outstandingLock, _lockWaitTime) Then
                        Try
                            Return CType(outstandingCollection.Item(index), cOrder)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_outstandingLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = DONE Then

                Try
                    If Monitor.TryEnter(_doneLock, _lockWaitTime) Then
                        Try
                            Return CType(doneCollection.Item(index), cOrder)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_doneLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = AMEND Then

                Try
                    If Monitor.TryEnter(_amendLock, _lockWaitTime) Then
                        Try
                            Return CType(amendCollection.Item(index), cOrder)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_amendLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            End If
        ElseIf futuresType = FUTURESTYPE_FOREIGN_FUTURES Then
            ' The foreign branch mirrors the local cases against the FF lists and locks.
            If orderType = PENDING Then

                Try
                    If Monitor.TryEnter(_pendingLockFF, _lockWaitTime) Then
                        Try
                            Return CType(pendingCollectionFF.Item(index), cOrder)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_pendingLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = NEEDAPPROVAL Then

                Try
                    If Monitor.TryEnter(_NALockFF, _lockWaitTime) Then
                        Try
                            Return CType(needApprovalCollectionFF.Item(index), cOrder)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_NALockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = OUTSTANDING Then

                Try
                    If Monitor.TryEnter(_outstandingLockFF, _lockWaitTime) Then
                        Try
                            Return CType(outstandingCollectionFF.Item(index), cOrder)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_outstandingLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = DONE Then

                Try
                    If Monitor.TryEnter(_doneLockFF, _lockWaitTime) Then
                        Try
                            Return CType(doneCollectionFF.Item(index), cOrder)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_doneLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = AMEND Then

                Try
                    If Monitor.TryEnter(_amendLockFF, _lockWaitTime) Then
                        Try
                            Return CType(amendCollectionFF.Item(index), cOrder)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_amendLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns the item count boxed as Object, or Nothing when the lock times out or the type
    ''' values match no case. When converted to a number, Nothing becomes 0, so such a caller cannot
    ''' tell a timed-out count from an empty list.
    ''' </summary>
    Public Shared Function getCollectionCount(ByVal futuresType As String, ByVal orderType As Integer) As Object
        If futuresType = FUTURESTYPE_LOCAL_FUTURES Then
            If orderType = PENDING Then

                Try
                    If Monitor.TryEnter(_pendingLock, _lockWaitTime) Then
                        Try
                            ' The count is read under the lock, but other threads may add or
                            ' remove items as soon as Finally releases it. A loop over positions
                            ' based on this count should therefore expect Nothing from
                            ' getOrderFromCollections.
                            Return pendingCollection.Count
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_pendingLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = NEEDAPPROVAL Then

                Try
                    If Monitor.TryEnter(_NALock, _lockWaitTime) Then
                        Try
                            Return needApprovalCollection.Count
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_NALock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = OUTSTANDING Then

                Try
                    If Monitor.TryEnter(_outstandingLock, _lockWaitTime) Then
                        Try
                            Return outstandingCollection.Count
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_outstandingLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = DONE Then

                Try
                    If Monitor.TryEnter(_doneLock, _lockWaitTime) Then
                        Try
                            Return doneCollection.Count
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_doneLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = AMEND Then

                Try
                    If Monitor.TryEnter(_amendLock, _lockWaitTime) Then
                        Try
                            Return amendCollection.Count
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_amendLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            End If
        ElseIf futuresType = FUTURESTYPE_FOREIGN_FUTURES Then
            ' The foreign counts come from the FF lists under their own locks.
            If orderType = PENDING Then

                Try
                    If Monitor.TryEnter(_pendingLockFF, _lockWaitTime) Then
                        Try
                            Return pendingCollectionFF.Count
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_pendingLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = NEEDAPPROVAL Then

                Try
                    If Monitor.TryEnter(_NALockFF, _lockWaitTime) Then
                        Try
                            Return needApprovalCollectionFF.Count
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_NALockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = OUTSTANDING Then

                Try
                    If Monitor.TryEnter(_outstandingLockFF, _lockWaitTime) Then
                        Try
                            Return outstandingCollectionFF.Count
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_outstandingLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = DONE Then

                Try
                    If Monitor.TryEnter(_doneLockFF, _lockWaitTime) Then
                        Try
                            Return doneCollectionFF.Count
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_doneLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = AMEND Then

                Try
                    If Monitor.TryEnter(_amendLockFF, _lockWaitTime) Then
                        Try
                            Return amendCollectionFF.Count
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_amendLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            End If
        End If
    End Function

    ''' <summary>
    ''' Removes the order stored under key. A missing key, a lock timeout or an unknown type leaves
    ''' the list unchanged and reports no error, so a caller cannot tell a removal from a no-op
    ''' without checking isOrderExist or the count.
    ''' </summary>
    Public Shared Sub removeOrderFromCollections(ByVal futuresType As String, ByVal key As String, ByVal orderType As Integer)
        If futuresType = FUTURESTYPE_LOCAL_FUTURES Then
            If orderType = PENDING Then

                Try
                    If Monitor.TryEnter(_pendingLock, _lockWaitTime) Then
                        Try
                            ' Remove with a String argument deletes by key, and every later item's
                            ' position drops by one.
                            pendingCollection.Remove(key)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_pendingLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = NEEDAPPROVAL Then

                Try
                    If Monitor.TryEnter(_NALock, _lockWaitTime) Then
                        Try
                            needApprovalCollection.Remove(key)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_NALock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = OUTSTANDING Then

                Try
                    If Monitor.TryEnter(_outstandingLock, _lockWaitTime) Then
                        Try
                            outstandingCollection.Remove(key)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_outstandingLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = DONE Then

                Try
                    If Monitor.TryEnter(_doneLock, _lockWaitTime) Then
                        Try
                            doneCollection.Remove(key)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_doneLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = AMEND Then

                Try
                    If Monitor.TryEnter(_amendLock, _lockWaitTime) Then
                        Try
                            amendCollection.Remove(key)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_amendLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            End If
        ElseIf futuresType = FUTURESTYPE_FOREIGN_FUTURES Then
            ' The foreign removals by key use the FF lists and locks, with the same silent
            ' failure.
            If orderType = PENDING Then

                Try
                    If Monitor.TryEnter(_pendingLockFF, _lockWaitTime) Then
                        Try
                            pendingCollectionFF.Remove(key)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_pendingLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = NEEDAPPROVAL Then

                Try
                    If Monitor.TryEnter(_NALockFF, _lockWaitTime) Then
                        Try
                            needApprovalCollectionFF.Remove(key)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_NALockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = OUTSTANDING Then

                Try
                    If Monitor.TryEnter(_outstandingLockFF, _lockWaitTime) Then
                        Try
                            outstandingCollectionFF.Remove(key)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_outstandingLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = DONE Then

                Try
                    If Monitor.TryEnter(_doneLockFF, _lockWaitTime) Then
                        Try
                            doneCollectionFF.Remove(key)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_doneLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = AMEND Then

                Try
                    If Monitor.TryEnter(_amendLockFF, _lockWaitTime) Then
                        Try
                            amendCollectionFF.Remove(key)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_amendLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes by 1-based position, and each removal shifts later items down, so several positions
    ''' should be removed from highest to lowest. In a list of three, removing 1 and then 2 deletes
    ''' the original first and third orders and leaves the original second.
    ''' </summary>
    Public Shared Sub removeOrderFromCollections(ByVal futuresType As String, ByVal index As Integer, ByVal orderType As Integer)
        If futuresType = FUTURESTYPE_LOCAL_FUTURES Then
            If orderType = PENDING Then

                Try
                    If Monitor.TryEnter(_pendingLock, _lockWaitTime) Then
                        Try
                            ' An Integer here binds Remove to its index form, and a position
                            ' outside 1 to Count throws inside the Try and is discarded.
                            pendingCollection.Remove(index)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_pendingLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = NEEDAPPROVAL Then

                Try
                    If Monitor.TryEnter(_NALock, _lockWaitTime) Then
                        Try
                            needApprovalCollection.Remove(index)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_NALock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = OUTSTANDING Then

                Try
                    If Monitor.TryEnter(_outstandingLock, _lockWaitTime) Then
                        Try
                            outstandingCollection.Remove(index)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_outstandingLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = DONE Then

                Try
                    If Monitor.TryEnter(_doneLock, _lockWaitTime) Then
                        Try
                            doneCollection.Remove(index)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_doneLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = AMEND Then

                Try
                    If Monitor.TryEnter(_amendLock, _lockWaitTime) Then
                        Try
                            amendCollection.Remove(index)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_amendLock)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            End If
        ElseIf futuresType = FUTURESTYPE_FOREIGN_FUTURES Then
            ' The foreign removals by position follow the same shifting rule on the FF lists.
            If orderType = PENDING Then

                Try
                    If Monitor.TryEnter(_pendingLockFF, _lockWaitTime) Then
                        Try
                            pendingCollectionFF.Remove(index)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_pendingLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = NEEDAPPROVAL Then

                Try
                    If Monitor.TryEnter(_NALockFF, _lockWaitTime) Then
                        Try
                            needApprovalCollectionFF.Remove(index)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_NALockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = OUTSTANDING Then

                Try
                    If Monitor.TryEnter(_outstandingLockFF, _lockWaitTime) Then
                        Try
                            outstandingCollectionFF.Remove(index)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_outstandingLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = DONE Then

                Try
                    If Monitor.TryEnter(_doneLockFF, _lockWaitTime) Then
                        Try
                            doneCollectionFF.Remove(index)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_doneLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            ElseIf orderType = AMEND Then

                Try
                    If Monitor.TryEnter(_amendLockFF, _lockWaitTime) Then
                        Try
                            ' As in every case of these list methods, a failure is swallowed, and
                            ' the lock is released only if it was obtained.
                            amendCollectionFF.Remove(index)
                        Catch ex As Exception
                        Finally
                            System.Threading.Monitor.Exit(_amendLockFF)
                        End Try
                    End If
                Catch ex As Exception
                Finally

                End Try
            End If
        End If
    End Sub


End Class
