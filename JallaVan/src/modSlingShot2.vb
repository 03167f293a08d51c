''' <summary>
''' Wraps the native SlingshotDelegate.dll API for connecting to a data service, subscribing to
''' record fields and receiving updates through callbacks. Callers connect first with
''' SLS_ConnectWDS, and the Integer it returns identifies the connection in later calls. They then
''' register status, update or field-list delegates and ask for single fields or whole records to be
''' monitored. The module keeps the most recently registered delegate of each kind in a field, so a
''' new registration replaces the stored one. Several wrappers catch exceptions from the native
''' call, and in that case they return the Integer default of 0.
''' </summary>
Module modSlingShot2
	
	''' <summary>
	''' Keeps a managed reference to the delegate handed to native code, so the garbage collector
	''' cannot reclaim it while the library may still call it through its function pointer.
	''' </summary>
	Dim m_myUpdateCallBack As modSlingShot2.UpdateCallBack
	''' <summary>
	''' Rooted for the same reason as the update delegate; it is replaced on each SLS_SetStatus
	''' call.
	''' </summary>
	Dim m_myStatusCallBack As modSlingShot2.StatusCallBack
	''' <summary>
	''' Rooted for the same reason; each SLS_GetListOfFields call overwrites it.
	''' </summary>
	Dim m_myFieldListUpdateCallBack As modSlingShot2.FieldListUpdateCallBack
    Public Delegate Sub FieldListUpdateCallBack(ByVal conID As Integer, ByVal svcName As String, ByVal key As String, ByVal listOfValues As String, ByVal separator As String, ByVal state As Integer)
    Public Delegate Sub StatusCallBack(ByVal conID As Integer, ByVal State As Integer, ByVal stateTxt As String)
    ''' <summary>
    ''' Fid, State and Offset are Short (16-bit) while Flags is Integer (32-bit); the native caller
    ''' passes arguments in this exact layout, so sizes and order must not change.
    ''' </summary>
    Public Delegate Sub UpdateCallBack(ByVal conID As Integer, ByVal SvcName As String, ByVal Key As String, ByVal Fid As Short, ByVal Value As String, ByVal State As Short, ByVal Offset As Short, ByVal Flags As Integer)
	
	'********************** Basic definitions and methods for Alerts ******************
	Public Const FID_FA_MESSAGE As Integer = 1
	
	Public parentForm As frmAntenna
	
	'Sls's DLL is SlingshotDelegate.dll
    Declare Function ConnectService Lib "SlingshotDelegate.dll" (ByVal SvcStr As String, ByVal StrProxy As String) As Integer
    Declare Sub DisconnectService Lib "SlingshotDelegate.dll" (ByVal SvcId As Integer)
    Declare Function SetFidPrefixString Lib "SlingshotDelegate.dll" (ByVal SvcId As Integer, ByVal StrPrefix As String, ByVal Len As Integer) As Integer

    Declare Function PmpSubscribeRequest Lib "SlingshotDelegate.dll" (ByVal SvcId As Integer, ByVal Feed As String, ByVal IsEnable As Integer, ByVal Param As String) As Integer
	
	'C++: typedef void (STDMETHODCALLTYPE *CallBackAddress)(IConnection* pConnection, DWORD state, const StateTransitionEvent event);
    Declare Sub SetStatus Lib "SlingshotDelegate.dll" (ByVal SvcId As Integer, ByVal callbackaddress As StatusCallBack)
    Declare Function GetState Lib "SlingshotDelegate.dll" (ByVal SvcId As Integer) As Integer

	'C++: bool GetFieldList(ISession * pSession ,const char * svcStr, const char * key, fieldListupdateHandler m_updateFieldList)
    Declare Function GetFieldList Lib "SlingshotDelegate.dll" (ByVal conID As Integer, ByVal svcStr As String, ByVal key As String, ByVal callBackAddress As FieldListUpdateCallBack) As Boolean
	
    ''' <summary>
    ''' numFid tells the native side how many integers to read, starting at the address received
    ''' through FirstFid.
    ''' </summary>
    Declare Function MonitorRecord Lib "SlingshotDelegate.dll" (ByVal SvcId As Integer, ByVal StrSvc As String, ByVal StrKey As String, ByVal numFid As Integer, ByRef FirstFid As Integer) As Integer
    Declare Function UnmonitorRecord Lib "SlingshotDelegate.dll" (ByVal SvcId As Integer, ByVal StrSvc As String, ByVal StrKey As String, ByVal numFid As Integer, ByRef FirstFid As Integer) As Integer
	
    Declare Function MonitorField Lib "SlingshotDelegate.dll" (ByVal SvcId As Integer, ByVal StrSvc As String, ByVal StrKey As String, ByVal Fid As Integer) As Integer
    ''' <summary>
    ''' fieldId is a Short here, while MonitorField takes an Integer field id.
    ''' </summary>
    Declare Function UnMonitorField Lib "SlingshotDelegate.dll" (ByVal ConId As Integer, ByVal SvcStr As String, ByVal StrKey As String, ByVal fieldId As Short) As Integer
	
    ''' <summary>
    ''' No connection id is passed, so this handler is registered once for the whole library rather
    ''' than per connection.
    ''' </summary>
    Declare Sub SetFieldUpdateCallbackHandler Lib "SlingshotDelegate.dll" (ByVal callbackaddr As UpdateCallBack)
	
    Declare Function PauseUpdate Lib "SlingshotDelegate.dll" (ByVal SvcId As Integer, ByVal StrSvc As String, ByVal StrKey As String) As Integer
    Declare Function ResumeUpdate Lib "SlingshotDelegate.dll" (ByVal SvcId As Integer, ByVal StrSvc As String, ByVal StrKey As String) As Integer
	
    Public SLS_receivedUpdateCount As Long = 0
	
	
	'********************** Slingshot Tutorial Step 3 methods ****************************
	
	'ConnectWDS
    Public Function SLS_ConnectWDS(ByVal SvcStr As String, ByVal StrProxy As String) As Integer
        ' Resets the counter so it covers only the connection being opened.
        SLS_receivedUpdateCount = 0
        SLS_ConnectWDS = ConnectService(SvcStr, StrProxy)
    End Function
	
    'DisconnectWDS
    Public Sub SLS_DisconnectWDS(ByVal id As Integer)
		DisconnectService(id)
	End Sub
	
    'MonitorField
    Public Function SLS_MonitorField(ByVal id As Integer, ByVal StrSvc As String, ByVal StrKey As String, ByVal Fid As Integer) As Integer
        Dim result As Integer = 0
		Try 
			' Failures such as a missing DLL or entry point are logged to the console, and result
			' stays 0.
			result = MonitorField(id, StrSvc, StrKey, Fid)
		Catch e As Exception
			Console.WriteLine(e)
		End Try
		Return result
	End Function
	
	Public Sub SLS_SetStatus(ByVal id As Integer, ByVal address As StatusCallBack)
        ' The field is assigned before the native call, so the delegate is already referenced when
        ' the library receives it.
        m_myStatusCallBack = address
        SetStatus(id, m_myStatusCallBack)
    End Sub


	'SetFieldUpdateCallback
    Public Function SLS_SetUpdateCallBack(ByVal address As UpdateCallBack) As Boolean
        m_myUpdateCallBack = address
        SetFieldUpdateCallbackHandler(m_myUpdateCallBack)
        ' Returns True regardless of the native outcome, since the native routine returns nothing.
        Return True
    End Function

    Public Function SLS_GetListOfFields(ByVal id As Integer, ByVal svcStr As String, ByVal key As String, ByVal address As FieldListUpdateCallBack) As Boolean
        m_myFieldListUpdateCallBack = address
        Return GetFieldList(id, svcStr, key, m_myFieldListUpdateCallBack)
    End Function

	
	
	'********************** Additional Slingshot methods ****************************
	
	'MonitorRecord
    Public Function SLS_MonitorRecord(ByVal id As Integer, ByVal StrSvc As String, ByVal StrKey As String, ByRef fields() As Integer) As Integer
		Try 
			' The first element is passed by reference together with the length. For example,
			' fields = {1, 2} sends count 2 and the address of 1. An empty array makes fields(0)
			' throw, the exception is swallowed, and the function returns 0.
			SLS_MonitorRecord = MonitorRecord(id, StrSvc, StrKey, fields.Length, fields(0))
		Catch e As Exception
		End Try
	End Function
	
	'UnMonitorRecord
    Public Function SLS_UnMonitorRecord(ByVal id As Integer, ByVal StrSvc As String, ByVal StrKey As String, ByRef fields() As Integer) As Integer
		Try 
			' Follows the same array convention and empty-array behaviour as SLS_MonitorRecord.
			SLS_UnMonitorRecord = UnmonitorRecord(id, StrSvc, StrKey, fields.Length, fields(0))
		Catch e As Exception
		End Try
	End Function
	
	'UnMonitorField
    Public Function SLS_UnMonitorField(ByVal id As Integer, ByVal SvcStr As String, ByVal StrKey As String, ByVal fieldId As Short) As Integer
        ' There is no Try block here, so exceptions from the native call reach the caller.
        SLS_UnMonitorField = UnMonitorField(id, SvcStr, StrKey, fieldId)
    End Function

    'Pause Update
    Public Function SLS_PauseUpdate(ByVal id As Integer, ByVal SvcStr As String, ByVal StrKey As String) As Integer
        Try
            Console.WriteLine(id & " " & SvcStr & " " & StrKey)
        Catch e As Exception
        End Try
    End Function
	
    'Resume Update
    Public Function SLS_ResumeUpdate(ByVal id As Integer, ByVal SvcStr As String, ByVal StrKey As String) As Integer
        Try
            ' On an exception the return value is never assigned, so the caller receives 0.
            SLS_ResumeUpdate = ResumeUpdate(id, SvcStr, StrKey)
        Catch e As Exception
        End Try
    End Function

	'SetFidPrefixString
    Public Function SLS_SetFidPrefixString(ByVal SvcId As Integer, ByVal StrPrefix As String, ByVal Len As Integer) As Integer
        Try
            ' Len is forwarded unchanged and is not computed from StrPrefix.
            SLS_SetFidPrefixString = SetFidPrefixString(SvcId, StrPrefix, Len)
        Catch e As Exception
        End Try
    End Function


    'Slingshot Subscribe method
    Public Function Pmp_SubscribeRequest(ByVal SvcId As Integer, ByVal Feed As String, ByVal IsEnable As Integer, ByVal Param As String) As Integer
        Try
            ' IsEnable is passed through as an Integer flag; if the native call throws, the
            ' function returns 0.
            Pmp_SubscribeRequest = PmpSubscribeRequest(SvcId, Feed, IsEnable, Param)
        Catch e As Exception
        End Try
    End Function
End Module
