' Holds the types that carry one web service's replies: three data holders that XmlSerializer
' fills from reply elements, a completed-event argument class and handler delegate for each
' asynchronous operation, and an enum for a search mode. An asynchronous call ends by passing its
' raw results array to the matching args constructor. The handler then reads Result, which is
' element 0, and any extra outputs from the later elements. Every such read first calls
' RaiseExceptionIfNecessary, so a failed or cancelled call throws on access instead of returning
' data. The holders are plain get/set pairs with no checks, so their values are exactly what the
' reply carried.
Namespace Madad_Service

    ''' <summary>
    ''' Data holder filled by XmlSerializer from the service reply. The XmlType namespace is the
    ''' service's own (as in Madad.vb), so that the elements of a reply are matched.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18408"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://webservice.aidnet.example/")>  _
    Public Class UserObject
        Inherits Object

        ''' <summary>
        ''' These private fields are only storage. XmlSerializer fills them through the public
        ''' properties below, so each property name must match its reply element. A missing element
        ''' leaves a Long at 0, a Boolean at False and a String at Nothing, and a caller cannot tell
        ''' that apart from a real zero, false or absent text.
        ''' </summary>
        Private code_UserField As Long

        Private name_UserField As String

        Private name_CompanyField As String

        Private code_CompanyField As Long

        Private credit_TimeField As String

        ''' <summary>
        ''' Typed Boolean here, while MadadObject.Status is a String. Reply text that is not a valid
        ''' xs:boolean value such as true, false, 1 or 0 makes deserialization of the whole reply
        ''' fail rather than just this field.
        ''' </summary>
        Private statusField As Boolean

        Private num_MadadField As Long

        ''' <summary>
        ''' Typed Integer, so the reply element must hold whole-number text within Integer range;
        ''' anything else fails deserialization like the Boolean above.
        ''' </summary>
        Private messageField As Integer

        Private passField As String

        ''' <summary>
        ''' Each property is a bare pass-through to its field, so nothing validates, trims or
        ''' normalizes what the reply sends. Renaming a property changes which reply element fills
        ''' it, and the old element would then be ignored silently.
        ''' </summary>
        Public Property Code_User() As Long
            Get
                Return Me.code_UserField
            End Get
            Set
                Me.code_UserField = value
            End Set
        End Property

        Public Property Name_User() As String
            Get
                Return Me.name_UserField
            End Get
            Set
                Me.name_UserField = value
            End Set
        End Property

        Public Property Name_Company() As String
            Get
                Return Me.name_CompanyField
            End Get
            Set
                Me.name_CompanyField = value
            End Set
        End Property

        Public Property Code_Company() As Long
            Get
                Return Me.code_CompanyField
            End Get
            Set
                Me.code_CompanyField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as raw text, so no date or time parsing happens here; any caller that needs a value
        ''' must parse it and handle text it cannot read.
        ''' </summary>
        Public Property Credit_Time() As String
            Get
                Return Me.credit_TimeField
            End Get
            Set
                Me.credit_TimeField = value
            End Set
        End Property

        Public Property Status() As Boolean
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property

        Public Property Num_Madad() As Long
            Get
                Return Me.num_MadadField
            End Get
            Set
                Me.num_MadadField = value
            End Set
        End Property

        Public Property Message() As Integer
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property

        Public Property Pass() As String
            Get
                Return Me.passField
            End Get
            Set
                Me.passField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A reply holder in the same XmlType namespace as UserObject, so its elements are matched by
    ''' the same rule. It carries one text field, one text date and one Date.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18408"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://webservice.aidnet.example/")>  _
    Public Class MessageObject
        Inherits Object

        Private matn_EventField As String

        Private date_EventField As String

        ''' <summary>
        ''' Typed Date rather than String, so XmlSerializer parses this element as xs:dateTime text
        ''' and fails the reply on text it cannot parse. Date_Event beside it stays unparsed text.
        ''' </summary>
        Private time_EventField As Date

        Public Property Matn_Event() As String
            Get
                Return Me.matn_EventField
            End Get
            Set
                Me.matn_EventField = value
            End Set
        End Property

        Public Property Date_Event() As String
            Get
                Return Me.date_EventField
            End Get
            Set
                Me.date_EventField = value
            End Set
        End Property

        Public Property Time_Event() As Date
            Get
                Return Me.time_EventField
            End Get
            Set
                Me.time_EventField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The reply holder that Find_Madad and Get_BlackList completions hand back as arrays in
    ''' element 1 of their results. Only Code and Code_Kheyrie are numeric; every other field is
    ''' text taken as sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18408"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://webservice.aidnet.example/")>  _
    Public Class MadadObject
        Inherits Object

        Private codeField As Long

        Private nameField As String

        Private familyField As String

        ''' <summary>
        ''' Kept as String, so the reply text survives exactly, including any leading zeros that a
        ''' numeric field would drop.
        ''' </summary>
        Private code_MeliField As String

        Private serialField As String

        Private serial_SField As String

        Private fatherField As String

        Private parvandeField As String

        ''' <summary>
        ''' A String, unlike UserObject.Status, so any text is accepted and no true/false parsing
        ''' takes place.
        ''' </summary>
        Private statusField As String

        Private code_KheyrieField As Long

        Private name_KheyrieField As String

        Public Property Code() As Long
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        Public Property Family() As String
            Get
                Return Me.familyField
            End Get
            Set
                Me.familyField = value
            End Set
        End Property

        Public Property Code_Meli() As String
            Get
                Return Me.code_MeliField
            End Get
            Set
                Me.code_MeliField = value
            End Set
        End Property

        Public Property Serial() As String
            Get
                Return Me.serialField
            End Get
            Set
                Me.serialField = value
            End Set
        End Property

        Public Property Serial_S() As String
            Get
                Return Me.serial_SField
            End Get
            Set
                Me.serial_SField = value
            End Set
        End Property

        Public Property Father() As String
            Get
                Return Me.fatherField
            End Get
            Set
                Me.fatherField = value
            End Set
        End Property

        Public Property Parvande() As String
            Get
                Return Me.parvandeField
            End Get
            Set
                Me.parvandeField = value
            End Set
        End Property

        Public Property Status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property

        Public Property Code_Kheyrie() As Long
            Get
                Return Me.code_KheyrieField
            End Get
            Set
                Me.code_KheyrieField = value
            End Set
        End Property

        Public Property Name_Kheyrie() As String
            Get
                Return Me.name_KheyrieField
            End Get
            Set
                Me.name_KheyrieField = value
            End Set
        End Property
    End Class

''' <summary>
''' Completion data for one asynchronous call. The base class keeps the error, the cancel flag and
''' the caller's state, and this class adds the raw results array. The later args classes below have
''' the same shape and differ only in how many elements they read and the types they cast to.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class HelloWorldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The call's outputs in order: element 0 is the return value and any later elements are
        ''' extra outputs. The constructor stores the array reference it is given.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in the same assembly can build these args. The base constructor
        ''' records the error and cancel state that RaiseExceptionIfNecessary checks later.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary throws InvalidOperationException if the call was
                ' cancelled, or a TargetInvocationException wrapping the error if it failed, so a
                ' value is returned only after a successful finish.
                Me.RaiseExceptionIfNecessary
                ' Reads element 0. A results array with no elements throws
                ' IndexOutOfRangeException here, even though the error check above passed.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Error_DescriptionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Get_InfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Unboxes element 0 to Integer. If that element is Nothing, the VB conversion yields 0,
        ''' the same as a real zero result.
        ''' </summary>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property

        ''' <summary>
        ''' Element 1 is the UserObject output. It goes through the same error check as Result, so
        ''' on a failed or cancelled call both properties throw instead of one returning Nothing.
        ''' </summary>
        Public ReadOnly Property User_Obj() As UserObject
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),UserObject)
            End Get
        End Property
    End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Send_ListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' This operation has only a return value, so reading Result needs just one element in
        ''' results.
        ''' </summary>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Find_MadadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property

        ''' <summary>
        ''' Casts element 1 to a MadadObject array. The cast returns the same array instance on each
        ''' read, so changes to its items are seen by every later reader of this args object.
        ''' </summary>
        Public ReadOnly Property List_Madad() As MadadObject()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),MadadObject())
            End Get
        End Property
    End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Get_MessageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property

        ''' <summary>
        ''' Element 1 as a MessageObject array. It is the same instance each time, as with
        ''' List_Madad above.
        ''' </summary>
        Public ReadOnly Property Message() As MessageObject()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),MessageObject())
            End Get
        End Property
    End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Get_BlackListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property

        ''' <summary>
        ''' Same layout as Find_Madad: an Integer result in element 0 and a MadadObject array in
        ''' element 1.
        ''' </summary>
        Public ReadOnly Property List_Madad() As MadadObject()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),MadadObject())
            End Get
        End Property
    End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Get_Kheyrie_NameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Result is a Long here, not an Integer. A Nothing element converts to 0, the same as a
        ''' real zero result.
        ''' </summary>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property

        ''' <summary>
        ''' Element 1 holds the text output; it is Nothing if the reply gave no value.
        ''' </summary>
        Public ReadOnly Property Name_Kheyrie() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Get_VersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' A single String result taken from element 0, with no extra outputs.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Get_Update_UrlCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The same one-element String shape as Get_Version.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Get_Version_SoftCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' This operation has the most outputs: Result at 0, Dir_Download at 1 and _Size at 2, all
        ''' cast to String. The results array therefore needs three elements, or the later
        ''' properties throw IndexOutOfRangeException.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property Dir_Download() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property

        ''' <summary>
        ''' Read from element 2 and kept as text, so a caller that needs a number must parse it
        ''' itself and deal with text that is not numeric.
        ''' </summary>
        Public ReadOnly Property _Size() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The handler shape for a HelloWorld completion: sender is the object raising the event, and e
    ''' exposes the results through its properties. Each delegate below follows the same pattern,
    ''' bound to its own args type so handlers get typed results without casting.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub Error_DescriptionCompletedEventHandler(ByVal sender As Object, ByVal e As Error_DescriptionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub Get_InfoCompletedEventHandler(ByVal sender As Object, ByVal e As Get_InfoCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub Send_ListCompletedEventHandler(ByVal sender As Object, ByVal e As Send_ListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub Find_MadadCompletedEventHandler(ByVal sender As Object, ByVal e As Find_MadadCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub Get_MessageCompletedEventHandler(ByVal sender As Object, ByVal e As Get_MessageCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub Get_BlackListCompletedEventHandler(ByVal sender As Object, ByVal e As Get_BlackListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub Get_Kheyrie_NameCompletedEventHandler(ByVal sender As Object, ByVal e As Get_Kheyrie_NameCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub Get_VersionCompletedEventHandler(ByVal sender As Object, ByVal e As Get_VersionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub Get_Update_UrlCompletedEventHandler(ByVal sender As Object, ByVal e As Get_Update_UrlCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub Get_Version_SoftCompletedEventHandler(ByVal sender As Object, ByVal e As Get_Version_SoftCompletedEventArgs)

    ''' <summary>
    ''' A search mode sent to the service. By default XmlSerializer writes an enum by member name,
    ''' so renaming a member changes the text on the wire, while the integer values stay 0, 1 and 2
    ''' by declaration order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18408"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://webservice.aidnet.example/")>  _
    Public Enum Find_Type

        ''' <summary>
        ''' Written to XML as the text Name_Madad; its integer value is 0.
        ''' </summary>
        Name_Madad

        Meli_Madad

        ''' <summary>
        ''' The last member, with integer value 2. Adding members after it keeps the existing values
        ''' unchanged.
        ''' </summary>
        Serial_Madad
    End Enum
End Namespace
