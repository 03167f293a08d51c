' Declares entry points in the native wrsthnk library along with a set of status codes. Each code
' is a distinct power of two, kept both as Short constants and as the WRS_MSG enum, so several
' codes can be combined in one value and tested with And.
Option Strict On
Option Explicit On

Module modWrsThnk

	Public Const MEM_FILECREATINGERROR As Short = 1
	Public Const WRS_SERVERSTARTINGERROR As Short = 2
	
	Public Const WRS_ALREADYRUNNING As Short = 4
	
	Public Const WRS_WRITE_RECORDREJECTED As Short = 8
	
	Public Const WRS_THREADNOTRESPONDED As Short = 16
	
	Public Const MEM_FILECLOSINGERROR As Short = 32
	
	Public Const WRS_WRITE_SERVERNOTRUNNING As Short = 64
	
	Public Const WRS_ANOTHERINSTANCERUNNING As Short = 128
	
	Public Const WRS_SERVERBLOCKED As Short = 256
	
	Public Const WRS_WRITE_ZEROCHANGESMASK As Short = 512

	''' <summary>
	''' The members repeat the constants one for one, so a value changed in one place must be
	''' changed in the other.
	''' </summary>
	Public Enum WRS_MSG
		MEM_FILECREATINGERROR = 1
		WRS_SERVERSTARTINGERROR = 2
		WRS_ALREADYRUNNING = 4
		WRS_WRITE_RECORDREJECTED = 8
		WRS_THREADNOTRESPONDED = 16
		MEM_FILECLOSINGERROR = 32
		WRS_WRITE_SERVERNOTRUNNING = 64
		WRS_ANOTHERINSTANCERUNNING = 128
		WRS_SERVERBLOCKED = 256
		WRS_WRITE_ZEROCHANGESMASK = 512
	End Enum

	''' <summary>
	''' errorCode is passed ByRef, so the library writes its status into the caller's variable
	''' alongside the Integer return value.
	''' </summary>
	Public Declare Function StartServer Lib "wrsthnk" (ByVal m_hWnd As Integer, ByRef errorCode As Integer) As Integer
	Public Declare Function StopServer Lib "wrsthnk" (ByRef errorCode As Integer) As Integer
	
	''' <summary>
	''' Declare marshals ticker as an ANSI string by default; prices and volumes are Integers, and
	''' the date and time go as separate components rather than as a Date.
	''' </summary>
	Public Declare Function SendTrade Lib "wrsthnk" (ByVal ticker As String, ByVal trade As Integer, ByVal openPrice As Integer, ByVal highPrice As Integer, ByVal lowPrice As Integer, ByVal change As Integer, ByVal prevClose As Integer, ByVal base As Integer, ByVal tvolume As Integer, ByVal cvolume As Integer, ByVal iyear As Integer, ByVal imonth As Integer, ByVal iday As Integer, ByVal ihour As Integer, ByVal iminute As Integer, ByVal isecond As Integer, ByRef errorCode As Integer) As Integer

End Module
