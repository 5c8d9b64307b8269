''' <summary>
''' Thin wrappers over the SlingshotDelegate.dll exports. The Declare statements name no charset, so
''' String arguments are marshalled as ANSI char* strings, which matches the char* prototypes.
''' </summary>
Module modSlingShot
	'SLINGSHOT DLL API (VB TEMPLATE OBJECT) CONSTANTS AND CALLBACK PROTOTYPES
	'****************************************************************************************
	'   Slingshot dll (consumer application) callback prototypes:
	'

	'/* return of the Slingshot library - basically a  Status OK or not.  Status value on bottom of this file	*/
	'// int (CALLBACK* SlsRespCB)(int conId, int errorCode, int qid);
	'/* callback used to notify Slingshot dll some kind of error has occured process and return a value.  In general should return 0,  bad returns need to be investigated (no specific values currently defined */
	'// int (CALLBACK* SlsErrorCB)(int conId, char* errMsg);
	Public Delegate Sub UpdateCallBack(ByVal conID As Integer, ByVal SvcName As String, ByVal Key As String, ByVal Fid As Short, ByVal Value As String, ByVal State As Short, ByVal Offset As Short, ByVal Flags As Integer)
	'// int (CALLBACK* SlsUpdateCB)(int conId, char* svcName, char* Key, short fieldId, char*  value, short fieldState, short offset, int updateFlags);
	Public Delegate Sub FieldListUpdateCallBack(ByVal conID As Integer, ByVal svcName As String, ByVal key As String, ByVal listOfValues As String, ByVal separator As String, ByVal state As Integer)
	'// int (CALLBACK* SlsFieldListCB)(int conId, char* svcName,  char* key, char* fieldList, char* separator, int state);
	Public Delegate Sub StatusCallBack(ByVal conID As Integer, ByVal State As Integer, ByVal stateTxt As String)

	'
	'****************************************************************************************

    Private m_myUpdateCallBack As UpdateCallBack
    ''' <summary>
    ''' The library keeps only a function pointer to each marshalled delegate. Holding the delegates
    ''' in module fields stops the garbage collector from collecting them while the library can
    ''' still call back. A collected delegate makes the next callback crash the process.
    ''' </summary>
    Private m_myStatusCallBack As StatusCallBack
    Private m_myFieldListUpdateCallBack As FieldListUpdateCallBack

	'/* backplane connection function */
	Public Declare Function ConnectService Lib "SlingshotDelegate.dll" (ByVal SvcStr As String, ByVal StrProxy As String, ByVal isSSL As Boolean) As Integer
	'int (CALLBACK* SlsConnectFunc)(char* svcStr, char* strProxy, boolean isSSL, void* apiEvent, char* serviceUserId, char* servicePassword);

	Public Declare Sub DisconnectService Lib "SlingshotDelegate.dll" (ByVal SvcId As Integer)
	'void (CALLBACK* SlsDisconnectFunc) (int conId, void* vapiHandle);

	'/* Add a field id string name prefix for all subsequent field requests */
	'int (CALLBACK* SlsSetFidPrefix)(int svcId, char* prefixStr, int len);
	Public Declare Function SetFidPrefixString Lib "SlingshotDelegate.dll" (ByVal SvcId As Integer, ByVal StrPrefix As String, ByVal Len As Integer) As Integer

	'/* subscribe/unsubscribe requests using data specific Param.  e.g. Not Slingshot net connection, but provider specific request string, such as UPA Provider API */
	'int (CALLBACK* SlsPmpSubscribeRequest)(int svcId, char* feed  /* e.g. WDS */, int isEnable, char* param);
	Public Declare Function PmpSubscribeRequest Lib "SlingshotDelegate.dll" (ByVal SvcId As Integer, ByVal Feed As String, ByVal IsEnable As Integer, ByVal Param As String) As Integer

	'/* Set the status update callback - implemented in every Slingshot Delegate Library */
	'int (CALLBACK* SlsSetStatus)(SlsStatusCB);
	Public Declare Sub SetStatus Lib "SlingshotDelegate.dll" (ByVal SvcId As Integer, ByVal callbackaddress As StatusCallBack)

	'/* Get the current state of the API for the given service */
	'int (CALLBACK* SlsGetState)(int svcId);
	Public Declare Function GetState Lib "SlingshotDelegate.dll" (ByVal SvcId As Integer) As Integer
	'/*                     codes (base bits - must not collide)                   */
	'#define SLS_UNKNOWN          0
	'#define SLS_IDLE             1
	'#define SLS_READY            2
	'#define SLS_DISPATCHED       3
	'#define SLS_WORKING          4
	'#define SLS_CLOSED           5
	'#define SLS_DISCONNECTED     6
	'#define SLS_QUEUED           7


	'/* Get a list of the fields for this service and record */
	'int (CALLBACK* SlsGetFieldList)(SlsFieldListCB);
	Public Declare Function GetFieldList Lib "SlingshotDelegate.dll" (ByVal conID As Integer, ByVal SvcStr As String, ByVal key As String, ByVal callBackAddress As FieldListUpdateCallBack) As Boolean

	'/* Start monitoring a record, passing in the initial Slingshot (Signon-like Param which may include serviceId, user, password, position) */
	'int (CALLBACK* SlsMonitorRecord)(int svcId, char* svcStr, char* RIC, int numFid, int* FidArray, char* levelStr);
	Public Declare Function MonitorRecord Lib "SlingshotDelegate.dll" (ByVal SvcId As Integer, ByVal StrSvc As String, ByVal StrKey As String, ByVal numFid As Integer, ByRef FirstFid As Integer) As Integer

	'/* Stop monitoring a record, passing in the initial Slingshot (Signon-like Param which may be NULL) */
	'int (CALLBACK* SlsUnMonitorRecord)(int svcId, char* svcStr, char* RIC, int numFid, int* FidArray);
	Public Declare Function UnmonitorRecord Lib "SlingshotDelegate.dll" (ByVal SvcId As Integer, ByVal StrSvc As String, ByVal StrKey As String, ByVal numFid As Integer, ByRef FirstFid As Integer) As Integer

	'/* Start monitoring a single field */
	'int (CALLBACK* SlsMonitorField)(int svcId, char* svcStr, char* RIC, int Fid);
	Public Declare Function MonitorField Lib "SlingshotDelegate.dll" (ByVal SvcId As Integer, ByVal StrSvc As String, ByVal StrKey As String, ByVal Fid As Integer) As Integer
	'/* Stop monitoring a single field */
	' int (CALLBACK* SlsUnMonitorField)(int conId, char* svcStr, char* RIC, short fieldId);
	Public Declare Function UnMonitorField Lib "SlingshotDelegate.dll" (ByVal ConId As Integer, ByVal SvcStr As String, ByVal StrKey As String, ByVal fieldId As Short) As Integer

	' /* set field update callback */
	' int (CALLBACK* SlsSetFieldUpdateCallbackHandler)(SlsUpdateCB);
	Public Declare Sub SetFieldUpdateCallbackHandler Lib "SlingshotDelegate.dll" (ByVal callbackaddr As UpdateCallBack)

	' /* Pause updates on a particular ric change the ric state if necessary */
	' int (CALLBACK* SlsPauseUpdate)(int serviceId, char* svcStr, char* RIC);
	Public Declare Function PauseUpdate Lib "SlingshotDelegate.dll" (ByVal SvcId As Integer, ByVal StrSvc As String, ByVal StrKey As String) As Integer

	'   /* Resume updates on a RIC which has been paused change RIC state if necessary */
	' int (CALLBACK* SlsResumeUpdate)(int serviceId, char* svcStr, char* RIC);
	Public Declare Function ResumeUpdate Lib "SlingshotDelegate.dll" (ByVal SvcId As Integer, ByVal StrSvc As String, ByVal StrKey As String) As Integer

	'************************************************************************************
	'This approach repacke the methods from above into a class of static method.
	'this is more naming consistent with the Previous Slingshot Excel/VBA Add-ins
	'
	'
	Public SLS_receivedUpdateCount As Long = 0

	''' <summary>
	''' Returns the connection id that the other SLS_ functions take as id or SvcId. The update
	''' counter is reset first, so it counts from zero for each new connection.
	''' </summary>
	Public Function SLS_ConnectWDS(ByVal SvcStr As String, ByVal StrProxy As String, ByVal isSSL As Boolean) As Integer
		SLS_receivedUpdateCount = 0
		SLS_ConnectWDS = ConnectService(SvcStr, StrProxy, isSSL)
	End Function

	Public Sub SLS_DisconnectWDS(ByVal id As Integer)
		DisconnectService(id)
	End Sub

	Public Function SLS_MonitorField(ByVal id As Integer, ByVal StrSvc As String, ByVal StrKey As String, ByVal Fid As Integer) As Integer
		Dim result As Integer = 0
		' If the library cannot be loaded or the export cannot be found, the exception is written
		' to the console and 0 is returned instead of raising.
		Try
			result = MonitorField(id, StrSvc, StrKey, Fid)
		Catch ex As Exception
			Console.WriteLine(ex)
		End Try
		Return result
	End Function

	''' <summary>
	''' The delegate is stored before the native call, so it is already rooted when the library
	''' receives it.
	''' </summary>
	Public Sub SLS_SetStatus(ByVal id As Integer, ByVal address As StatusCallBack)
		m_myStatusCallBack = address
		SetStatus(id, m_myStatusCallBack)
	End Sub

	''' <summary>
	''' Always returns True because the native setter reports nothing. The setter takes no
	''' connection id, so one handler serves every connection.
	''' </summary>
	Public Function SLS_SetUpdateCallBack(ByVal address As UpdateCallBack) As Boolean
		m_myUpdateCallBack = address
		SetFieldUpdateCallbackHandler(m_myUpdateCallBack)
		Return True
	End Function

	''' <summary>
	''' The field names come back through address as one string split by separator, not through the
	''' return value. The return value is always True.
	''' </summary>
	Public Function SLS_GetListOfFields(ByVal id As Integer, ByVal svcStr As String, ByVal key As String, ByVal address As FieldListUpdateCallBack) As Boolean
		m_myFieldListUpdateCallBack = address
		GetFieldList(id, svcStr, key, m_myFieldListUpdateCallBack)
		Return True
	End Function

	''' <summary>
	''' fields(0) is passed ByRef, so the library gets a pointer to the first element and reads
	''' fields.Length consecutive ids from it. For example, {22, 25} sends numFid 2 and a pointer to
	''' 22. An empty or Nothing array throws before the native call. That exception and any load
	''' failure are swallowed, and 0 is returned.
	''' </summary>
	Public Function SLS_MonitorRecord(ByVal id As Integer, ByVal StrSvc As String, ByVal StrKey As String, ByRef fields As Integer()) As Integer
		Dim retval As Integer
		Try
			retval = MonitorRecord(id, StrSvc, StrKey, fields.Length(), fields(0))
		Catch ex As Exception
		End Try
		Return retval
	End Function

	''' <summary>
	''' Same array rules as SLS_MonitorRecord: the count comes from fields.Length and the pointer
	''' from fields(0).
	''' </summary>
	Public Function SLS_UnMonitorRecord(ByVal id As Integer, ByVal StrSvc As String, ByVal StrKey As String, ByRef fields As Integer()) As Integer
		Dim retval As Integer
		Try
			retval = UnmonitorRecord(id, StrSvc, StrKey, fields.Length(), fields(0))
		Catch ex As Exception
		End Try
		Return retval
	End Function

	Public Function SLS_UnMonitorField(ByVal id As Integer, ByVal SvcStr As String, ByVal StrKey As String, ByVal fieldId As Short) As Integer
		' There is no Try here, so a load or entry-point failure propagates to the caller. fieldId
		' is a Short to match the native short parameter.
		Dim retval As Integer = UnMonitorField(id, SvcStr, StrKey, fieldId)
		Return retval
	End Function

	Public Function SLS_PauseUpdate(ByVal id As Integer, ByVal SvcStr As String, ByVal StrKey As String) As Integer
		Dim retval As Integer
		Try
			Console.WriteLine(id & " " & SvcStr & " " & StrKey)
		Catch ex As Exception
		End Try
		Return retval
	End Function

	Public Function SLS_ResumeUpdate(ByVal id As Integer, ByVal SvcStr As String, ByVal StrKey As String) As Integer
		Dim retval As Integer
		Try
			retval = ResumeUpdate(id, SvcStr, StrKey)
		Catch ex As Exception
		End Try
		Return retval
	End Function

	Public Function SLS_SetFidPrefixString(ByVal SvcId As Integer, ByVal StrPrefix As String, ByVal Len As Integer) As Integer
		Dim retval As Integer
		Try
			retval = SetFidPrefixString(SvcId, StrPrefix, Len)
		Catch ex As Exception
		End Try
		Return retval
	End Function

	''' <summary>
	''' IsEnable chooses between the subscribe request and the unsubscribe request for Param on
	''' Feed.
	''' </summary>
	Public Function Pmp_SubscribeRequest(ByVal SvcId As Integer, ByVal Feed As String, ByVal IsEnable As Integer, ByVal Param As String) As Integer
		Dim retval As Integer
		Try
			retval = PmpSubscribeRequest(SvcId, Feed, IsEnable, Param)
		Catch ex As Exception
		End Try
		Return retval
	End Function
End Module
