' Acts as a SOAP-over-HTTP client for a remote web service. Each remote operation has three parts.
' A blocking method passes its arguments to Invoke and unpacks the returned object array. A pair
' of Async overloads starts the same call through InvokeAsync. A private callback turns the
' completion data into a typed event. The endpoint address is read from application settings in
' the constructor. The shadowed Url and UseDefaultCredentials properties share one private flag:
' default credentials switched on automatically for a localhost service are switched off again
' when the address moves elsewhere, unless the caller set them on purpose.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Madad_Service
    
    ''' <summary>
    ''' The binding attribute names the SOAP binding and namespace that every operation below is
    ''' matched against. The debugger attribute makes the debugger step over these members rather
    ''' than into them, so breakpoints are needed to stop inside them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="MadadSoap", [Namespace]:="http://webservice.aidnet.example/")>  _
    Public Class Madad
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One callback field per remote operation, all following the same rule. Each stays Nothing
        ''' until that operation's first asynchronous call, then holds a delegate to its
        ''' On...OperationCompleted method that every later call reuses, so no new delegate is
        ''' allocated per call.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Error_DescriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_InfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Send_ListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Find_MadadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_MessageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_BlackListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_Kheyrie_NameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_VersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_Update_UrlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_Version_SoftOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once credentials are settled and must not be changed by the Url setter. False only
        ''' in the state the constructor leaves after switching on default credentials for a
        ''' localhost address and before any caller assigns UseDefaultCredentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The order of steps matters here. The address is assigned first through the shadowed Url
        ''' property. The local check then reads that new address to decide how credentials start
        ''' out.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' At this point the base address has not yet been set by this class. The setter's
            ' local-to-remote test therefore cannot fire, and this is a plain assignment.
            Me.Url = My.MySettings.Default.MadadServer_Madad_Service_Madad
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed property, whose setter marks the flag True. That
                ' is why the next line must come after it: it resets the flag to False so the Url
                ' setter can later undo this automatic choice.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local address, the flag set to True means later Url changes never
                ' touch UseDefaultCredentials, which keeps whatever the base class holds.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows, so this logic runs only when the object is used through a Madad-typed
        ''' reference. Assigning Url through a base-class reference bypasses the credential handling
        ''' below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored after the credential check, because the check has to
                ' read the old address from MyBase.Url first.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment here, even False, marks the choice as explicit. From then on the Url
        ''' setter leaves credentials alone whatever address it is given.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' One completion event per remote operation. Each is raised only by the matching
        ''' On...OperationCompleted callback when an asynchronous call ends, whether it succeeded,
        ''' failed or was cancelled. Error and Cancelled are carried in the event arguments rather
        ''' than thrown.
        ''' </summary>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        Public Event Error_DescriptionCompleted As Error_DescriptionCompletedEventHandler
        
        Public Event Get_InfoCompleted As Get_InfoCompletedEventHandler
        
        Public Event Send_ListCompleted As Send_ListCompletedEventHandler
        
        Public Event Find_MadadCompleted As Find_MadadCompletedEventHandler
        
        Public Event Get_MessageCompleted As Get_MessageCompletedEventHandler
        
        Public Event Get_BlackListCompleted As Get_BlackListCompletedEventHandler
        
        Public Event Get_Kheyrie_NameCompleted As Get_Kheyrie_NameCompletedEventHandler
        
        Public Event Get_VersionCompleted As Get_VersionCompletedEventHandler
        
        Public Event Get_Update_UrlCompleted As Get_Update_UrlCompletedEventHandler
        
        Public Event Get_Version_SoftCompleted As Get_Version_SoftCompletedEventHandler
        
        ''' <summary>
        ''' Each attribute of this form gives the SOAP action and the request and response
        ''' namespaces. It also selects literal, wrapped document style, so the method name becomes
        ''' the wrapper element around the parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.aidnet.example/HelloWorld", RequestNamespace:="http://webservice.aidnet.example/", ResponseNamespace:="http://webservice.aidnet.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' New Object(-1) {} is a zero-length array: the operation sends no parameters. Index 0
            ' of the results array always holds the return value.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts the call with Nothing as its user state.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync()
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState value is handed back in the completion event. It is also the value to pass
        ''' to CancelAsync to cancel this particular call.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' HelloWorldCompletedEvent is the hidden backing field of the HelloWorldCompleted event.
        ''' When no handler is attached it is Nothing, and the result is dropped without building
        ''' event arguments.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                ' InvokeAsync delivers an InvokeCompletedEventArgs boxed as Object, so it is cast
                ' back before its Results, Error, Cancelled and UserState are copied into the
                ' typed arguments.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.aidnet.example/Error_Description", RequestNamespace:="http://webservice.aidnet.example/", ResponseNamespace:="http://webservice.aidnet.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Error_Description(ByVal Erro_Code As Long) As String
            ' The single Long code is sent as the only parameter, and the service's text reply is
            ' returned as a String.
            Dim results() As Object = Me.Invoke("Error_Description", New Object() {Erro_Code})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Error_DescriptionAsync(ByVal Erro_Code As Long)
            Me.Error_DescriptionAsync(Erro_Code, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy callback setup as the other Async methods. The code is boxed into a
        ''' one-element parameter array in the same position the blocking method uses.
        ''' </summary>
        Public Overloads Sub Error_DescriptionAsync(ByVal Erro_Code As Long, ByVal userState As Object)
            If (Me.Error_DescriptionOperationCompleted Is Nothing) Then
                Me.Error_DescriptionOperationCompleted = AddressOf Me.OnError_DescriptionOperationCompleted
            End If
            Me.InvokeAsync("Error_Description", New Object() {Erro_Code}, Me.Error_DescriptionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Error_DescriptionCompleted only when a handler is attached, passing the failure
        ''' or cancellation state through unchanged.
        ''' </summary>
        Private Sub OnError_DescriptionOperationCompleted(ByVal arg As Object)
            If (Not (Me.Error_DescriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Error_DescriptionCompleted(Me, New Error_DescriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.aidnet.example/Get_Info", RequestNamespace:="http://webservice.aidnet.example/", ResponseNamespace:="http://webservice.aidnet.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Info(ByVal Code_User As Long, ByVal Password As String, ByRef User_Obj As UserObject) As Integer
            ' User_Obj is sent as the third parameter and also returned. The results array holds
            ' the Integer result at index 0 and the replacement User_Obj at index 1. The caller's
            ' variable is overwritten with whatever the service sends back, which may be a
            ' different instance.
            Dim results() As Object = Me.Invoke("Get_Info", New Object() {Code_User, Password, User_Obj})
            User_Obj = CType(results(1),UserObject)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub Get_InfoAsync(ByVal Code_User As Long, ByVal Password As String, ByVal User_Obj As UserObject)
            Me.Get_InfoAsync(Code_User, Password, User_Obj, Nothing)
        End Sub
        
        ''' <summary>
        ''' Here User_Obj is passed ByVal, so the caller's variable is never updated. The returned
        ''' object is available only through the Get_InfoCompleted event arguments.
        ''' </summary>
        Public Overloads Sub Get_InfoAsync(ByVal Code_User As Long, ByVal Password As String, ByVal User_Obj As UserObject, ByVal userState As Object)
            If (Me.Get_InfoOperationCompleted Is Nothing) Then
                Me.Get_InfoOperationCompleted = AddressOf Me.OnGet_InfoOperationCompleted
            End If
            Me.InvokeAsync("Get_Info", New Object() {Code_User, Password, User_Obj}, Me.Get_InfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Get_InfoCompleted only when a handler is attached. The event arguments carry both
        ''' the Integer result and the returned object.
        ''' </summary>
        Private Sub OnGet_InfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_InfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_InfoCompleted(Me, New Get_InfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.aidnet.example/Send_List", RequestNamespace:="http://webservice.aidnet.example/", ResponseNamespace:="http://webservice.aidnet.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Send_List(ByVal Code_User As Long, ByVal Password As String, ByVal Code_Kheyrie As Long, ByVal Count_Madad As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal List_Madad() As Byte) As Integer
            ' The byte array is written as a base64Binary element. Count_Madad travels as a
            ' separate parameter, and nothing here compares it with the array length. The only
            ' value returned is the Integer at index 0.
            Dim results() As Object = Me.Invoke("Send_List", New Object() {Code_User, Password, Code_Kheyrie, Count_Madad, List_Madad})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub Send_ListAsync(ByVal Code_User As Long, ByVal Password As String, ByVal Code_Kheyrie As Long, ByVal Count_Madad As Long, ByVal List_Madad() As Byte)
            Me.Send_ListAsync(Code_User, Password, Code_Kheyrie, Count_Madad, List_Madad, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same parameter order as the blocking Send_List. The byte array is passed by reference
        ''' inside the parameter array, so changing it before the request is serialized changes what
        ''' is sent.
        ''' </summary>
        Public Overloads Sub Send_ListAsync(ByVal Code_User As Long, ByVal Password As String, ByVal Code_Kheyrie As Long, ByVal Count_Madad As Long, ByVal List_Madad() As Byte, ByVal userState As Object)
            If (Me.Send_ListOperationCompleted Is Nothing) Then
                Me.Send_ListOperationCompleted = AddressOf Me.OnSend_ListOperationCompleted
            End If
            Me.InvokeAsync("Send_List", New Object() {Code_User, Password, Code_Kheyrie, Count_Madad, List_Madad}, Me.Send_ListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Send_ListCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnSend_ListOperationCompleted(ByVal arg As Object)
            If (Not (Me.Send_ListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Send_ListCompleted(Me, New Send_ListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.aidnet.example/Find_Madad", RequestNamespace:="http://webservice.aidnet.example/", ResponseNamespace:="http://webservice.aidnet.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Find_Madad(ByVal Code_User As Long, ByVal Password As String, ByVal Noe_Find As Find_Type, ByVal txtFind As String, ByVal Is_All_City As Boolean, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByRef List_Madad() As MadadObject) As Integer
            ' Noe_Find and Is_All_City select how txtFind is applied on the service side. Because
            ' of IsNullable False on the array items, Nothing entries in an outgoing List_Madad
            ' are left out rather than written as nil. The array returned at index 1 replaces the
            ' caller's List_Madad, and the Integer result at index 0 is the return value.
            Dim results() As Object = Me.Invoke("Find_Madad", New Object() {Code_User, Password, Noe_Find, txtFind, Is_All_City, List_Madad})
            List_Madad = CType(results(1),MadadObject())
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub Find_MadadAsync(ByVal Code_User As Long, ByVal Password As String, ByVal Noe_Find As Find_Type, ByVal txtFind As String, ByVal Is_All_City As Boolean, ByVal List_Madad() As MadadObject)
            Me.Find_MadadAsync(Code_User, Password, Noe_Find, txtFind, Is_All_City, List_Madad, Nothing)
        End Sub
        
        ''' <summary>
        ''' List_Madad is ByVal here, so the found items reach the caller only through the
        ''' Find_MadadCompleted event arguments.
        ''' </summary>
        Public Overloads Sub Find_MadadAsync(ByVal Code_User As Long, ByVal Password As String, ByVal Noe_Find As Find_Type, ByVal txtFind As String, ByVal Is_All_City As Boolean, ByVal List_Madad() As MadadObject, ByVal userState As Object)
            If (Me.Find_MadadOperationCompleted Is Nothing) Then
                Me.Find_MadadOperationCompleted = AddressOf Me.OnFind_MadadOperationCompleted
            End If
            Me.InvokeAsync("Find_Madad", New Object() {Code_User, Password, Noe_Find, txtFind, Is_All_City, List_Madad}, Me.Find_MadadOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Find_MadadCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnFind_MadadOperationCompleted(ByVal arg As Object)
            If (Not (Me.Find_MadadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Find_MadadCompleted(Me, New Find_MadadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.aidnet.example/Get_Message", RequestNamespace:="http://webservice.aidnet.example/", ResponseNamespace:="http://webservice.aidnet.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Message(ByVal Code_User As Long, ByVal Password As String, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByRef Message() As MessageObject) As Integer
            ' The Message array is sent and then replaced by the array at index 1 of the results.
            ' The Integer at index 0 is returned.
            Dim results() As Object = Me.Invoke("Get_Message", New Object() {Code_User, Password, Message})
            Message = CType(results(1),MessageObject())
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub Get_MessageAsync(ByVal Code_User As Long, ByVal Password As String, ByVal Message() As MessageObject)
            Me.Get_MessageAsync(Code_User, Password, Message, Nothing)
        End Sub
        
        ''' <summary>
        ''' Message is ByVal in the asynchronous form, so the returned array is read from the
        ''' Get_MessageCompleted event arguments instead.
        ''' </summary>
        Public Overloads Sub Get_MessageAsync(ByVal Code_User As Long, ByVal Password As String, ByVal Message() As MessageObject, ByVal userState As Object)
            If (Me.Get_MessageOperationCompleted Is Nothing) Then
                Me.Get_MessageOperationCompleted = AddressOf Me.OnGet_MessageOperationCompleted
            End If
            Me.InvokeAsync("Get_Message", New Object() {Code_User, Password, Message}, Me.Get_MessageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Get_MessageCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGet_MessageOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_MessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_MessageCompleted(Me, New Get_MessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.aidnet.example/Get_BlackList", RequestNamespace:="http://webservice.aidnet.example/", ResponseNamespace:="http://webservice.aidnet.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_BlackList(ByVal Code_User As Long, ByVal Password As String, ByVal IS_Meli As Boolean, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByRef List_Madad() As MadadObject) As Integer
            ' IS_Meli is sent as a Boolean flag alongside the credentials. As in Find_Madad, the
            ' MadadObject array at index 1 overwrites the caller's List_Madad.
            Dim results() As Object = Me.Invoke("Get_BlackList", New Object() {Code_User, Password, IS_Meli, List_Madad})
            List_Madad = CType(results(1),MadadObject())
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub Get_BlackListAsync(ByVal Code_User As Long, ByVal Password As String, ByVal IS_Meli As Boolean, ByVal List_Madad() As MadadObject)
            Me.Get_BlackListAsync(Code_User, Password, IS_Meli, List_Madad, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array is passed ByVal, so results come back only through Get_BlackListCompleted.
        ''' </summary>
        Public Overloads Sub Get_BlackListAsync(ByVal Code_User As Long, ByVal Password As String, ByVal IS_Meli As Boolean, ByVal List_Madad() As MadadObject, ByVal userState As Object)
            If (Me.Get_BlackListOperationCompleted Is Nothing) Then
                Me.Get_BlackListOperationCompleted = AddressOf Me.OnGet_BlackListOperationCompleted
            End If
            Me.InvokeAsync("Get_BlackList", New Object() {Code_User, Password, IS_Meli, List_Madad}, Me.Get_BlackListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Get_BlackListCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGet_BlackListOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_BlackListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_BlackListCompleted(Me, New Get_BlackListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.aidnet.example/Get_Kheyrie_Name", RequestNamespace:="http://webservice.aidnet.example/", ResponseNamespace:="http://webservice.aidnet.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Kheyrie_Name(ByVal Code_User As Long, ByVal Password As String, ByVal Code_Kheyrie As Long, ByRef Name_Kheyrie As String) As Long
            ' Unlike most operations here, the result at index 0 is cast to Long, not Integer. The
            ' name at index 1 replaces the caller's Name_Kheyrie, so its value on entry only goes
            ' out in the request.
            Dim results() As Object = Me.Invoke("Get_Kheyrie_Name", New Object() {Code_User, Password, Code_Kheyrie, Name_Kheyrie})
            Name_Kheyrie = CType(results(1),String)
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub Get_Kheyrie_NameAsync(ByVal Code_User As Long, ByVal Password As String, ByVal Code_Kheyrie As Long, ByVal Name_Kheyrie As String)
            Me.Get_Kheyrie_NameAsync(Code_User, Password, Code_Kheyrie, Name_Kheyrie, Nothing)
        End Sub
        
        ''' <summary>
        ''' Name_Kheyrie is ByVal here, so the returned name is available only in the completion
        ''' event arguments.
        ''' </summary>
        Public Overloads Sub Get_Kheyrie_NameAsync(ByVal Code_User As Long, ByVal Password As String, ByVal Code_Kheyrie As Long, ByVal Name_Kheyrie As String, ByVal userState As Object)
            If (Me.Get_Kheyrie_NameOperationCompleted Is Nothing) Then
                Me.Get_Kheyrie_NameOperationCompleted = AddressOf Me.OnGet_Kheyrie_NameOperationCompleted
            End If
            Me.InvokeAsync("Get_Kheyrie_Name", New Object() {Code_User, Password, Code_Kheyrie, Name_Kheyrie}, Me.Get_Kheyrie_NameOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Get_Kheyrie_NameCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGet_Kheyrie_NameOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_Kheyrie_NameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_Kheyrie_NameCompleted(Me, New Get_Kheyrie_NameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.aidnet.example/Get_Version", RequestNamespace:="http://webservice.aidnet.example/", ResponseNamespace:="http://webservice.aidnet.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Version() As String
            ' No parameters are sent, and the String at index 0 is returned as is.
            Dim results() As Object = Me.Invoke("Get_Version", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Get_VersionAsync()
            Me.Get_VersionAsync(Nothing)
        End Sub
        
        Public Overloads Sub Get_VersionAsync(ByVal userState As Object)
            If (Me.Get_VersionOperationCompleted Is Nothing) Then
                Me.Get_VersionOperationCompleted = AddressOf Me.OnGet_VersionOperationCompleted
            End If
            ' Shares the lazily created callback with every later Get_VersionAsync call on this
            ' instance.
            Me.InvokeAsync("Get_Version", New Object(-1) {}, Me.Get_VersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_VersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_VersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_VersionCompleted(Me, New Get_VersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.aidnet.example/Get_Update_Url", RequestNamespace:="http://webservice.aidnet.example/", ResponseNamespace:="http://webservice.aidnet.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Update_Url() As String
            ' Parameterless like Get_Version. The returned String comes from index 0 of the
            ' results.
            Dim results() As Object = Me.Invoke("Get_Update_Url", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Get_Update_UrlAsync()
            Me.Get_Update_UrlAsync(Nothing)
        End Sub
        
        Public Overloads Sub Get_Update_UrlAsync(ByVal userState As Object)
            If (Me.Get_Update_UrlOperationCompleted Is Nothing) Then
                Me.Get_Update_UrlOperationCompleted = AddressOf Me.OnGet_Update_UrlOperationCompleted
            End If
            Me.InvokeAsync("Get_Update_Url", New Object(-1) {}, Me.Get_Update_UrlOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_Update_UrlOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_Update_UrlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_Update_UrlCompleted(Me, New Get_Update_UrlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.aidnet.example/Get_Version_Soft", RequestNamespace:="http://webservice.aidnet.example/", ResponseNamespace:="http://webservice.aidnet.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Version_Soft(ByVal Noe_Soft As Integer, ByRef Dir_Download As String, ByRef _Size As String) As String
            Dim results() As Object = Me.Invoke("Get_Version_Soft", New Object() {Noe_Soft, Dir_Download, _Size})
            Dir_Download = CType(results(1),String)
            _Size = CType(results(2),String)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Get_Version_SoftAsync(ByVal Noe_Soft As Integer, ByVal Dir_Download As String, ByVal _Size As String)
            Me.Get_Version_SoftAsync(Noe_Soft, Dir_Download, _Size, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both strings are ByVal here, so their returned values are read from
        ''' Get_Version_SoftCompleted rather than from the caller's variables.
        ''' </summary>
        Public Overloads Sub Get_Version_SoftAsync(ByVal Noe_Soft As Integer, ByVal Dir_Download As String, ByVal _Size As String, ByVal userState As Object)
            If (Me.Get_Version_SoftOperationCompleted Is Nothing) Then
                Me.Get_Version_SoftOperationCompleted = AddressOf Me.OnGet_Version_SoftOperationCompleted
            End If
            Me.InvokeAsync("Get_Version_Soft", New Object() {Noe_Soft, Dir_Download, _Size}, Me.Get_Version_SoftOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Get_Version_SoftCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGet_Version_SoftOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_Version_SoftCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_Version_SoftCompleted(Me, New Get_Version_SoftCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class. userState must be the same object given to the Async call to
        ''' be cancelled. A cancelled call still completes through its callback, with Cancelled set
        ''' in the event arguments.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws a UriFormatException for a malformed or relative address. That
            ' exception would surface from the constructor or from the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
