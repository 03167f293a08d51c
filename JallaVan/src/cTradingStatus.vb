''' <summary>
''' Holds per-symbol trading state as public fields with no methods, so any code holding an instance
''' reads and writes them directly. Counters for outstanding and completed bids and asks start at
''' zero, next to maximums that default to 2 outstanding and 20 completed for each side. Bid and ask
''' adjustments default to opposite signs, 10 and -10, and both quantities default to 1.
''' </summary>
Public Class cTradingStatus
    Public symbol As String
    Public symType As String
    Public isTradable As Boolean
    Public isTrading As Boolean = False
    Public outBid As Integer = 0
    Public doneBid As Integer = 0
    Public outAsk As Integer = 0
    Public doneAsk As Integer = 0
    Public PLimit As Integer = 1
    Public DownloadingHistoryDone As Boolean
    Public isSetting As Boolean = False
    Public maxDoneBid As Integer = 20
    Public maxOutBid As Integer = 2
    Public maxDoneAsk As Integer = 20
    Public maxOutAsk As Integer = 2
    Public selB As Integer = 1
    Public selA As Integer = 1
    Public B1 As Integer = 0
    Public B2 As Integer = 0
    Public B3 As Integer = 0
    Public B4 As Integer = 0
    Public B5 As Integer = 0
    Public A1 As Integer = 0
    Public A2 As Integer = 0
    Public A3 As Integer = 0
    Public A4 As Integer = 0
    Public A5 As Integer = 0
    Public BAdj As Integer = 10
    Public AAdj As Integer = -10
    Public BQ As Integer = 1
    Public AQ As Integer = 1
    Public CCTEnabled As Boolean = True
    Public AutoAct As Boolean = True
    Public Countdown As Integer = 5
    Public PlaySound As Boolean = True
    Public doneAskOffset As Integer = 0
    Public doneBidOffset As Integer = 0
    Public frmCCT_OutAsk As Integer = 0
    Public frmCCT_OutBid As Integer = 0

End Class
