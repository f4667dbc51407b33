' Exposes a remote SOAP service as a VB class: each operation has a blocking method that calls
' Invoke and casts the first result, plus two Async overloads that call InvokeAsync and report
' back through a matching Completed event. The endpoint comes from application settings in the
' constructor and can be changed through the shadowed Url property. Operations marked with the
' SoapHeader attribute send the object in AuthenticationValue as a SOAP header, while the
' prefixText/count lookups send none. The constructor, Url and UseDefaultCredentials share one
' flag, so credentials switched on automatically for a localhost endpoint are switched off again
' when the endpoint moves elsewhere, but never override a value the caller chose.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServicePiranha
	
	''' <summary>
	''' Binds to the WebServiceSoap binding in the service's XML namespace. Every SoapDocumentMethod
	''' below repeats that namespace for its request and response, so changing it here alone would
	''' not change the messages. DebuggerStepThrough makes the debugger step over these members
	''' rather than into them.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://www.municipal-services.example")>  _
	Public Class WebService
		Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
		
		''' <summary>
		''' Backing store for AuthenticationValue. The SoapHeader attributes name the public
		''' property as a string, so renaming that property breaks header serialization at runtime
		''' instead of at compile time.
		''' </summary>
		Private authenticationValueField As Authentication
		
		''' <summary>
		''' Cached completion delegate, one per operation; each field below follows the same
		''' pattern. It starts as Nothing and is filled on the first Async call of its operation,
		''' and later calls reuse it instead of creating a new delegate.
		''' </summary>
		Private RichiamaDaOlimpoOperationCompleted As System.Threading.SendOrPostCallback
		
		Private Registra_IUVOperationCompleted As System.Threading.SendOrPostCallback
		
		Private ImportaVersamentiPagoPAOperationCompleted As System.Threading.SendOrPostCallback
		
		Private GetComuniListOperationCompleted As System.Threading.SendOrPostCallback
		
		Private GetComuniListProvOperationCompleted As System.Threading.SendOrPostCallback
		
		Private GetAnagListOperationCompleted As System.Threading.SendOrPostCallback
		
		Private GetToponimiListOperationCompleted As System.Threading.SendOrPostCallback
		
		Private GetToponimiList_CartografiaOperationCompleted As System.Threading.SendOrPostCallback
		
		Private GartevexConnectingOperationCompleted As System.Threading.SendOrPostCallback
		
		Private GartevexConnecting_1OperationCompleted As System.Threading.SendOrPostCallback
		
		Private GartevexConnecting_2OperationCompleted As System.Threading.SendOrPostCallback
		
		Private GartevexConnecting_3OperationCompleted As System.Threading.SendOrPostCallback
		
		Private GartevexConnecting_4OperationCompleted As System.Threading.SendOrPostCallback
		
		Private ImpostaStatoClientAvviato_INIOperationCompleted As System.Threading.SendOrPostCallback
		
		''' <summary>
		''' False only when the constructor switched default credentials on by itself for a
		''' localhost endpoint. It is True once the caller sets UseDefaultCredentials, or when the
		''' configured endpoint was not local. The Url setter reads it to decide whether it may
		''' switch credentials back off.
		''' </summary>
		Private useDefaultCredentialsSetExplicitly As Boolean
		
		'''<remarks/>
		Public Sub New()
			MyBase.New
			' Assigns through the shadowed Url setter rather than the base property, so the
			' credential rule in that setter applies from the first address on.
			Me.Url = Global.PeldeRel.My.MySettings.Default.PeldeRel_WebServicePiranha_WebService
			' A configured endpoint on localhost with port 1024 or higher, for example localhost
			' on port 8080, turns default credentials on.
			If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
				' This goes through the shadowed setter, which sets the flag to True. The next
				' line must come after it to reset the flag to False, which records that the
				' credentials were switched on automatically. Swapping the two lines would leave
				' the flag True, and the Url setter would never undo this.
				Me.UseDefaultCredentials = true
				Me.useDefaultCredentialsSetExplicitly = false
			Else
				' Any other endpoint leaves UseDefaultCredentials at its base value and marks the
				' flag as explicit, so later Url changes never touch credentials on this instance.
				Me.useDefaultCredentialsSetExplicitly = true
			End If
		End Sub
		
		''' <summary>
		''' Header object sent with every operation whose method carries
		''' SoapHeader("AuthenticationValue"). It is read when each call is made, so it must be set
		''' beforehand, and changing it affects only calls started afterwards, Async ones included.
		''' </summary>
		Public Property AuthenticationValue As Authentication
			Get
				Return Me.authenticationValueField
			End Get
			Set
				Me.authenticationValueField = value
			End Set
		End Property
		
		''' <summary>
		''' Shadows the base Url so that moving the endpoint can also reset credentials. Code
		''' holding this object through a base-class reference calls the base property directly and
		''' bypasses that rule.
		''' </summary>
		Public Shadows Property Url As String
			Get
				Return MyBase.Url
			End Get
			Set
				' All three conditions must hold: the current address is local, the credentials
				' were set by the constructor and not by the caller, and the new address is not
				' local. Example: moving from localhost:8080 to a remote host turns credentials
				' off, and moving from localhost:8080 to localhost:9090 keeps them. The check must
				' run before the base Url is replaced because it reads the old address. An
				' unparsable value throws here, leaving the old Url in place.
				If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
							AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
							AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
					' Writes the base property directly so the flag stays False. Going through
					' Me.UseDefaultCredentials would record the change as the caller's choice.
					MyBase.UseDefaultCredentials = false
				End If
				' Stored in every case, including when the credential rule did not apply.
				MyBase.Url = value
			End Set
		End Property
		
		''' <summary>
		''' Shadows the base property only to record that the caller made an explicit choice, which
		''' stops the Url setter from overriding it later.
		''' </summary>
		Public Shadows Property UseDefaultCredentials As Boolean
			Get
				Return MyBase.UseDefaultCredentials
			End Get
			Set
				MyBase.UseDefaultCredentials = value
				Me.useDefaultCredentialsSetExplicitly = true
			End Set
		End Property
		
		'''<remarks/>
		Public Event RichiamaDaOlimpoCompleted As RichiamaDaOlimpoCompletedEventHandler
		
		'''<remarks/>
		Public Event Registra_IUVCompleted As Registra_IUVCompletedEventHandler
		
		'''<remarks/>
		Public Event ImportaVersamentiPagoPACompleted As ImportaVersamentiPagoPACompletedEventHandler
		
		'''<remarks/>
		Public Event GetComuniListCompleted As GetComuniListCompletedEventHandler
		
		'''<remarks/>
		Public Event GetComuniListProvCompleted As GetComuniListProvCompletedEventHandler
		
		'''<remarks/>
		Public Event GetAnagListCompleted As GetAnagListCompletedEventHandler
		
		'''<remarks/>
		Public Event GetToponimiListCompleted As GetToponimiListCompletedEventHandler
		
		'''<remarks/>
		Public Event GetToponimiList_CartografiaCompleted As GetToponimiList_CartografiaCompletedEventHandler
		
		'''<remarks/>
		Public Event GartevexConnectingCompleted As GartevexConnectingCompletedEventHandler
		
		'''<remarks/>
		Public Event GartevexConnecting_1Completed As GartevexConnecting_1CompletedEventHandler
		
		'''<remarks/>
		Public Event GartevexConnecting_2Completed As GartevexConnecting_2CompletedEventHandler
		
		'''<remarks/>
		Public Event GartevexConnecting_3Completed As GartevexConnecting_3CompletedEventHandler
		
		'''<remarks/>
		Public Event GartevexConnecting_4Completed As GartevexConnecting_4CompletedEventHandler
		
		'''<remarks/>
		Public Event ImpostaStatoClientAvviato_INICompleted As ImpostaStatoClientAvviato_INICompletedEventHandler
		
		'''<remarks/>
		<System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
		 System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.municipal-services.example/RichiamaDaOlimpo", RequestNamespace:="http://www.municipal-services.example", ResponseNamespace:="http://www.municipal-services.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function RichiamaDaOlimpo(ByVal IDSessionePiranha As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pFileXML() As Byte, ByVal pCodEntePiranha As String, ByVal pCodAmbienteInLinea As String) As String
			' Blocking call. Invoke locates this method by name, serializes the array as children
			' of a RichiamaDaOlimpo wrapper element, adds the AuthenticationValue header and waits
			' for the reply. The array is matched to the parameters by position, so its order must
			' follow the signature. pFileXML travels as base64 text, so every 3 bytes become 4
			' characters, and a 30000-byte file adds 40000 characters to the request. SOAP faults
			' surface here as SoapException and transport failures as WebException.
			Dim results() As Object = Me.Invoke("RichiamaDaOlimpo", New Object() {IDSessionePiranha, pFileXML, pCodEntePiranha, pCodAmbienteInLinea})
			' results holds one slot per returned value, and this operation returns only its
			' result at index 0.
			Return CType(results(0),String)
		End Function
		
		'''<remarks/>
		Public Overloads Sub RichiamaDaOlimpoAsync(ByVal IDSessionePiranha As Long, ByVal pFileXML() As Byte, ByVal pCodEntePiranha As String, ByVal pCodAmbienteInLinea As String)
			' Passes Nothing as userState, so every call made through this overload shares the
			' same state key. The base class requires a distinct userState for calls that are
			' outstanding at the same time, and CancelAsync cannot single out one of these calls.
			Me.RichiamaDaOlimpoAsync(IDSessionePiranha, pFileXML, pCodEntePiranha, pCodAmbienteInLinea, Nothing)
		End Sub
		
		'''<remarks/>
		Public Overloads Sub RichiamaDaOlimpoAsync(ByVal IDSessionePiranha As Long, ByVal pFileXML() As Byte, ByVal pCodEntePiranha As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
			' Creates the completion delegate on the first Async call and keeps it in the field
			' for reuse.
			If (Me.RichiamaDaOlimpoOperationCompleted Is Nothing) Then
				Me.RichiamaDaOlimpoOperationCompleted = AddressOf Me.OnRichiamaDaOlimpoOperationCompleted
			End If
			' Returns at once. The delegate is posted through the SynchronizationContext captured
			' when the call starts, so a call started on a Windows Forms or WPF UI thread raises
			' its Completed event on that thread. userState comes back unchanged in the event
			' arguments and is the key that CancelAsync uses.
			Me.InvokeAsync("RichiamaDaOlimpo", New Object() {IDSessionePiranha, pFileXML, pCodEntePiranha, pCodAmbienteInLinea}, Me.RichiamaDaOlimpoOperationCompleted, userState)
		End Sub
		
		Private Sub OnRichiamaDaOlimpoOperationCompleted(ByVal arg As Object)
			' RichiamaDaOlimpoCompletedEvent is the backing field VB creates for the event. With
			' no handler attached, the result and any error are dropped without trace, so attach
			' handlers before calling RichiamaDaOlimpoAsync.
			If (Not (Me.RichiamaDaOlimpoCompletedEvent) Is Nothing) Then
				' The base class hands this delegate an InvokeCompletedEventArgs carrying the
				' results array, the exception if the call failed, the cancel flag and the
				' caller's userState.
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' Results, Error, Cancelled and UserState are passed on unchanged to the
				' operation's own argument type, so a handler can check Error and Cancelled before
				' using the results.
				RaiseEvent RichiamaDaOlimpoCompleted(Me, New RichiamaDaOlimpoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		'''<remarks/>
		<System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
		 System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.municipal-services.example/Registra_IUV", RequestNamespace:="http://www.municipal-services.example", ResponseNamespace:="http://www.municipal-services.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function Registra_IUV(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String) As Boolean
			' Same flow as RichiamaDaOlimpo, with six arguments under the header: pIDOperatore is
			' sent as an XML int and pFileXML as base64. pFileXML must stay in fourth place in the
			' array to match the signature.
			Dim results() As Object = Me.Invoke("Registra_IUV", New Object() {pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster})
			' The reply's single value is read as a Boolean.
			Return CType(results(0),Boolean)
		End Function
		
		'''<remarks/>
		Public Overloads Sub Registra_IUVAsync(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String)
			Me.Registra_IUVAsync(pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster, Nothing)
		End Sub
		
		'''<remarks/>
		Public Overloads Sub Registra_IUVAsync(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String, ByVal userState As Object)
			If (Me.Registra_IUVOperationCompleted Is Nothing) Then
				Me.Registra_IUVOperationCompleted = AddressOf Me.OnRegistra_IUVOperationCompleted
			End If
			' Uses its own cached delegate, so completions of different operations never reach
			' each other's events.
			Me.InvokeAsync("Registra_IUV", New Object() {pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster}, Me.Registra_IUVOperationCompleted, userState)
		End Sub
		
		Private Sub OnRegistra_IUVOperationCompleted(ByVal arg As Object)
			' With no Registra_IUVCompleted handler, the Boolean result and any error are
			' discarded.
			If (Not (Me.Registra_IUVCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent Registra_IUVCompleted(Me, New Registra_IUVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		'''<remarks/>
		<System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
		 System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.municipal-services.example/ImportaVersamentiPagoPA", RequestNamespace:="http://www.municipal-services.example", ResponseNamespace:="http://www.municipal-services.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function ImportaVersamentiPagoPA(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
			' Takes the same arguments and header as Registra_IUV but returns bytes. The response
			' element is base64 text decoded back into a Byte array, so a reply of 40000
			' characters yields 30000 bytes.
			Dim results() As Object = Me.Invoke("ImportaVersamentiPagoPA", New Object() {pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster})
			Return CType(results(0),Byte())
		End Function
		
		'''<remarks/>
		Public Overloads Sub ImportaVersamentiPagoPAAsync(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String)
			Me.ImportaVersamentiPagoPAAsync(pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster, Nothing)
		End Sub
		
		'''<remarks/>
		Public Overloads Sub ImportaVersamentiPagoPAAsync(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String, ByVal userState As Object)
			If (Me.ImportaVersamentiPagoPAOperationCompleted Is Nothing) Then
				Me.ImportaVersamentiPagoPAOperationCompleted = AddressOf Me.OnImportaVersamentiPagoPAOperationCompleted
			End If
			' Same async flow. The byte reply reaches handlers only through the results array in
			' the event arguments.
			Me.InvokeAsync("ImportaVersamentiPagoPA", New Object() {pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster}, Me.ImportaVersamentiPagoPAOperationCompleted, userState)
		End Sub
		
		Private Sub OnImportaVersamentiPagoPAOperationCompleted(ByVal arg As Object)
			If (Not (Me.ImportaVersamentiPagoPACompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent ImportaVersamentiPagoPACompleted(Me, New ImportaVersamentiPagoPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		'''<remarks/>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.municipal-services.example/GetComuniList", RequestNamespace:="http://www.municipal-services.example", ResponseNamespace:="http://www.municipal-services.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function GetComuniList(ByVal prefixText As String, ByVal count As Integer) As String()
			' Lookup sent without any SOAP header, because this method has no SoapHeader
			' attribute, so AuthenticationValue has no effect here. prefixText and count become
			' the two wrapper children in that order, and the reply is read as a string array.
			Dim results() As Object = Me.Invoke("GetComuniList", New Object() {prefixText, count})
			Return CType(results(0),String())
		End Function
		
		'''<remarks/>
		Public Overloads Sub GetComuniListAsync(ByVal prefixText As String, ByVal count As Integer)
			Me.GetComuniListAsync(prefixText, count, Nothing)
		End Sub
		
		'''<remarks/>
		Public Overloads Sub GetComuniListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
			If (Me.GetComuniListOperationCompleted Is Nothing) Then
				Me.GetComuniListOperationCompleted = AddressOf Me.OnGetComuniListOperationCompleted
			End If
			' No header is sent on the async path either, since it uses the same method
			' description.
			Me.InvokeAsync("GetComuniList", New Object() {prefixText, count}, Me.GetComuniListOperationCompleted, userState)
		End Sub
		
		Private Sub OnGetComuniListOperationCompleted(ByVal arg As Object)
			If (Not (Me.GetComuniListCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent GetComuniListCompleted(Me, New GetComuniListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		'''<remarks/>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.municipal-services.example/GetComuniListProv", RequestNamespace:="http://www.municipal-services.example", ResponseNamespace:="http://www.municipal-services.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function GetComuniListProv(ByVal prefixText As String, ByVal count As Integer) As String()
			' Same shape as GetComuniList under its own SOAP action and wrapper element, also
			' without a header, with a string-array reply.
			Dim results() As Object = Me.Invoke("GetComuniListProv", New Object() {prefixText, count})
			Return CType(results(0),String())
		End Function
		
		'''<remarks/>
		Public Overloads Sub GetComuniListProvAsync(ByVal prefixText As String, ByVal count As Integer)
			Me.GetComuniListProvAsync(prefixText, count, Nothing)
		End Sub
		
		'''<remarks/>
		Public Overloads Sub GetComuniListProvAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
			If (Me.GetComuniListProvOperationCompleted Is Nothing) Then
				Me.GetComuniListProvOperationCompleted = AddressOf Me.OnGetComuniListProvOperationCompleted
			End If
			' Keeps a separate delegate and event from GetComuniList, so both lookups can run
			' concurrently with different userState values.
			Me.InvokeAsync("GetComuniListProv", New Object() {prefixText, count}, Me.GetComuniListProvOperationCompleted, userState)
		End Sub
		
		Private Sub OnGetComuniListProvOperationCompleted(ByVal arg As Object)
			If (Not (Me.GetComuniListProvCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent GetComuniListProvCompleted(Me, New GetComuniListProvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		'''<remarks/>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.municipal-services.example/GetAnagList", RequestNamespace:="http://www.municipal-services.example", ResponseNamespace:="http://www.municipal-services.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function GetAnagList(ByVal prefixText As String, ByVal count As Integer) As String()
			' Another header-less prefixText/count lookup whose reply is read as a string array.
			Dim results() As Object = Me.Invoke("GetAnagList", New Object() {prefixText, count})
			Return CType(results(0),String())
		End Function
		
		'''<remarks/>
		Public Overloads Sub GetAnagListAsync(ByVal prefixText As String, ByVal count As Integer)
			Me.GetAnagListAsync(prefixText, count, Nothing)
		End Sub
		
		'''<remarks/>
		Public Overloads Sub GetAnagListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
			If (Me.GetAnagListOperationCompleted Is Nothing) Then
				Me.GetAnagListOperationCompleted = AddressOf Me.OnGetAnagListOperationCompleted
			End If
			Me.InvokeAsync("GetAnagList", New Object() {prefixText, count}, Me.GetAnagListOperationCompleted, userState)
		End Sub
		
		Private Sub OnGetAnagListOperationCompleted(ByVal arg As Object)
			If (Not (Me.GetAnagListCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' As with the other lookups, the string array reaches handlers only through the
				' results carried by these arguments.
				RaiseEvent GetAnagListCompleted(Me, New GetAnagListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		'''<remarks/>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.municipal-services.example/GetToponimiList", RequestNamespace:="http://www.municipal-services.example", ResponseNamespace:="http://www.municipal-services.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function GetToponimiList(ByVal prefixText As String, ByVal count As Integer) As String()
			' Header-less prefixText/count lookup with a string-array reply.
			Dim results() As Object = Me.Invoke("GetToponimiList", New Object() {prefixText, count})
			Return CType(results(0),String())
		End Function
		
		'''<remarks/>
		Public Overloads Sub GetToponimiListAsync(ByVal prefixText As String, ByVal count As Integer)
			Me.GetToponimiListAsync(prefixText, count, Nothing)
		End Sub
		
		'''<remarks/>
		Public Overloads Sub GetToponimiListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
			If (Me.GetToponimiListOperationCompleted Is Nothing) Then
				Me.GetToponimiListOperationCompleted = AddressOf Me.OnGetToponimiListOperationCompleted
			End If
			Me.InvokeAsync("GetToponimiList", New Object() {prefixText, count}, Me.GetToponimiListOperationCompleted, userState)
		End Sub
		
		Private Sub OnGetToponimiListOperationCompleted(ByVal arg As Object)
			If (Not (Me.GetToponimiListCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent GetToponimiListCompleted(Me, New GetToponimiListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		'''<remarks/>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.municipal-services.example/GetToponimiList_Cartografia", RequestNamespace:="http://www.municipal-services.example", ResponseNamespace:="http://www.municipal-services.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function GetToponimiList_Cartografia(ByVal prefixText As String, ByVal count As Integer) As String()
			' Header-less lookup under its own SOAP action, otherwise identical in shape to
			' GetToponimiList.
			Dim results() As Object = Me.Invoke("GetToponimiList_Cartografia", New Object() {prefixText, count})
			Return CType(results(0),String())
		End Function
		
		'''<remarks/>
		Public Overloads Sub GetToponimiList_CartografiaAsync(ByVal prefixText As String, ByVal count As Integer)
			Me.GetToponimiList_CartografiaAsync(prefixText, count, Nothing)
		End Sub
		
		'''<remarks/>
		Public Overloads Sub GetToponimiList_CartografiaAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
			If (Me.GetToponimiList_CartografiaOperationCompleted Is Nothing) Then
				Me.GetToponimiList_CartografiaOperationCompleted = AddressOf Me.OnGetToponimiList_CartografiaOperationCompleted
			End If
			' Same async flow. No header is attached for this operation.
			Me.InvokeAsync("GetToponimiList_Cartografia", New Object() {prefixText, count}, Me.GetToponimiList_CartografiaOperationCompleted, userState)
		End Sub
		
		Private Sub OnGetToponimiList_CartografiaOperationCompleted(ByVal arg As Object)
			If (Not (Me.GetToponimiList_CartografiaCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent GetToponimiList_CartografiaCompleted(Me, New GetToponimiList_CartografiaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		'''<remarks/>
		<System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
		 System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.municipal-services.example/GartevexConnecting", RequestNamespace:="http://www.municipal-services.example", ResponseNamespace:="http://www.municipal-services.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function GartevexConnecting(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String
			' pConnectingString and FileBinario are forwarded unchanged under the Authentication
			' header. The GartevexConnecting variants differ only in the return type they
			' deserialize.
			Dim results() As Object = Me.Invoke("GartevexConnecting", New Object() {pConnectingString, FileBinario})
			Return CType(results(0),String)
		End Function
		
		'''<remarks/>
		Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
			Me.GartevexConnectingAsync(pConnectingString, FileBinario, Nothing)
		End Sub
		
		'''<remarks/>
		Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
			If (Me.GartevexConnectingOperationCompleted Is Nothing) Then
				Me.GartevexConnectingOperationCompleted = AddressOf Me.OnGartevexConnectingOperationCompleted
			End If
			' The two arguments are sent in the same order as the blocking call, under the
			' Authentication header.
			Me.InvokeAsync("GartevexConnecting", New Object() {pConnectingString, FileBinario}, Me.GartevexConnectingOperationCompleted, userState)
		End Sub
		
		Private Sub OnGartevexConnectingOperationCompleted(ByVal arg As Object)
			If (Not (Me.GartevexConnectingCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent GartevexConnectingCompleted(Me, New GartevexConnectingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		'''<remarks/>
		<System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
		 System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.municipal-services.example/GartevexConnecting_1", RequestNamespace:="http://www.municipal-services.example", ResponseNamespace:="http://www.municipal-services.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function GartevexConnecting_1(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As Boolean
			' Same request as GartevexConnecting under its own SOAP action, with the reply read as
			' a Boolean.
			Dim results() As Object = Me.Invoke("GartevexConnecting_1", New Object() {pConnectingString, FileBinario})
			Return CType(results(0),Boolean)
		End Function
		
		'''<remarks/>
		Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
			Me.GartevexConnecting_1Async(pConnectingString, FileBinario, Nothing)
		End Sub
		
		'''<remarks/>
		Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
			If (Me.GartevexConnecting_1OperationCompleted Is Nothing) Then
				Me.GartevexConnecting_1OperationCompleted = AddressOf Me.OnGartevexConnecting_1OperationCompleted
			End If
			Me.InvokeAsync("GartevexConnecting_1", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_1OperationCompleted, userState)
		End Sub
		
		Private Sub OnGartevexConnecting_1OperationCompleted(ByVal arg As Object)
			If (Not (Me.GartevexConnecting_1CompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent GartevexConnecting_1Completed(Me, New GartevexConnecting_1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		'''<remarks/>
		<System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
		 System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.municipal-services.example/GartevexConnecting_2", RequestNamespace:="http://www.municipal-services.example", ResponseNamespace:="http://www.municipal-services.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function GartevexConnecting_2(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
			' The reply element is base64 text decoded into a Byte array.
			Dim results() As Object = Me.Invoke("GartevexConnecting_2", New Object() {pConnectingString, FileBinario})
			Return CType(results(0),Byte())
		End Function
		
		'''<remarks/>
		Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
			Me.GartevexConnecting_2Async(pConnectingString, FileBinario, Nothing)
		End Sub
		
		'''<remarks/>
		Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
			If (Me.GartevexConnecting_2OperationCompleted Is Nothing) Then
				Me.GartevexConnecting_2OperationCompleted = AddressOf Me.OnGartevexConnecting_2OperationCompleted
			End If
			Me.InvokeAsync("GartevexConnecting_2", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_2OperationCompleted, userState)
		End Sub
		
		Private Sub OnGartevexConnecting_2OperationCompleted(ByVal arg As Object)
			If (Not (Me.GartevexConnecting_2CompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent GartevexConnecting_2Completed(Me, New GartevexConnecting_2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		'''<remarks/>
		<System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
		 System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.municipal-services.example/GartevexConnecting_3", RequestNamespace:="http://www.municipal-services.example", ResponseNamespace:="http://www.municipal-services.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function GartevexConnecting_3(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As System.Data.DataSet
			' The reply is deserialized into a DataSet, which the XML serializer reads as an
			' inline schema followed by the data, so several tables come back as one object.
			Dim results() As Object = Me.Invoke("GartevexConnecting_3", New Object() {pConnectingString, FileBinario})
			Return CType(results(0),System.Data.DataSet)
		End Function
		
		'''<remarks/>
		Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
			Me.GartevexConnecting_3Async(pConnectingString, FileBinario, Nothing)
		End Sub
		
		'''<remarks/>
		Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
			If (Me.GartevexConnecting_3OperationCompleted Is Nothing) Then
				Me.GartevexConnecting_3OperationCompleted = AddressOf Me.OnGartevexConnecting_3OperationCompleted
			End If
			Me.InvokeAsync("GartevexConnecting_3", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_3OperationCompleted, userState)
		End Sub
		
		Private Sub OnGartevexConnecting_3OperationCompleted(ByVal arg As Object)
			If (Not (Me.GartevexConnecting_3CompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' Handlers receive the DataSet only through the results array carried by these
				' arguments.
				RaiseEvent GartevexConnecting_3Completed(Me, New GartevexConnecting_3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		'''<remarks/>
		<System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
		 System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.municipal-services.example/GartevexConnecting_4", RequestNamespace:="http://www.municipal-services.example", ResponseNamespace:="http://www.municipal-services.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function GartevexConnecting_4(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String()
			' Same request shape. The reply is read as a string array.
			Dim results() As Object = Me.Invoke("GartevexConnecting_4", New Object() {pConnectingString, FileBinario})
			Return CType(results(0),String())
		End Function
		
		'''<remarks/>
		Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
			Me.GartevexConnecting_4Async(pConnectingString, FileBinario, Nothing)
		End Sub
		
		'''<remarks/>
		Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
			If (Me.GartevexConnecting_4OperationCompleted Is Nothing) Then
				Me.GartevexConnecting_4OperationCompleted = AddressOf Me.OnGartevexConnecting_4OperationCompleted
			End If
			Me.InvokeAsync("GartevexConnecting_4", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_4OperationCompleted, userState)
		End Sub
		
		Private Sub OnGartevexConnecting_4OperationCompleted(ByVal arg As Object)
			If (Not (Me.GartevexConnecting_4CompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent GartevexConnecting_4Completed(Me, New GartevexConnecting_4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		'''<remarks/>
		<System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
		 System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.municipal-services.example/ImpostaStatoClientAvviato_INI", RequestNamespace:="http://www.municipal-services.example", ResponseNamespace:="http://www.municipal-services.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function ImpostaStatoClientAvviato_INI(ByVal pIDUtenteSaturnNoti As String, ByVal pCodEnteVenere As String, ByVal pCodAmbienteInLinea As String) As String
			' Three string arguments sent under the Authentication header, with the reply read as
			' a String. The array order must follow the signature.
			Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato_INI", New Object() {pIDUtenteSaturnNoti, pCodEnteVenere, pCodAmbienteInLinea})
			Return CType(results(0),String)
		End Function
		
		'''<remarks/>
		Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pIDUtenteSaturnNoti As String, ByVal pCodEnteVenere As String, ByVal pCodAmbienteInLinea As String)
			Me.ImpostaStatoClientAvviato_INIAsync(pIDUtenteSaturnNoti, pCodEnteVenere, pCodAmbienteInLinea, Nothing)
		End Sub
		
		'''<remarks/>
		Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pIDUtenteSaturnNoti As String, ByVal pCodEnteVenere As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
			If (Me.ImpostaStatoClientAvviato_INIOperationCompleted Is Nothing) Then
				Me.ImpostaStatoClientAvviato_INIOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviato_INIOperationCompleted
			End If
			' Same async flow, with its own cached delegate and event.
			Me.InvokeAsync("ImpostaStatoClientAvviato_INI", New Object() {pIDUtenteSaturnNoti, pCodEnteVenere, pCodAmbienteInLinea}, Me.ImpostaStatoClientAvviato_INIOperationCompleted, userState)
		End Sub
		
		Private Sub OnImpostaStatoClientAvviato_INIOperationCompleted(ByVal arg As Object)
			If (Not (Me.ImpostaStatoClientAvviato_INICompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent ImpostaStatoClientAvviato_INICompleted(Me, New ImpostaStatoClientAvviato_INICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		'''<remarks/>
		Public Shadows Sub CancelAsync(ByVal userState As Object)
			' Forwards to the base: the pending call started with this exact userState is aborted,
			' and its Completed event then reports Cancelled as True. Calls started through the
			' overloads without userState share the Nothing key.
			MyBase.CancelAsync(userState)
		End Sub
		
		''' <summary>
		''' Treats an address as a local development server when its host is the text localhost in
		''' any letter case and its port is 1024 or above.
		''' </summary>
		Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
			' Nothing, or String.Empty compared by reference, returns False before any parsing.
			If ((url Is Nothing)  _
						OrElse (url Is String.Empty)) Then
				Return false
			End If
			' New Uri throws UriFormatException for a relative or malformed address. The Url
			' setter lets that exception reach its caller before the base Url changes.
			Dim wsUri As System.Uri = New System.Uri(url)
			If ((wsUri.Port >= 1024)  _
						AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
				Return true
			End If
			' Every other address, including remote hosts on high ports, is treated as not local.
			Return false
		End Function
	End Class
	
End Namespace
