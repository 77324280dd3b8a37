' Defines what an asynchronous call to a SOAP web service hands back when it finishes: a
' response-code enumeration serialized to XML, one event-args class per operation, and one handler
' delegate type per operation. Code in this assembly completes a call by building the matching
' args class from the raw results array, any exception, the cancel flag and the caller's user
' state, and passing it to a delegate of the matching handler type. A handler reads Result, which
' first rethrows any failure or cancellation and only then returns element 0 of the results array,
' converted to that operation's return type. Every args class here has this same shape and differs
' only in the type of Result.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Components
    
    ''' <summary>
    ''' Response codes exchanged with the service. The XmlType attribute puts the type in the
    ''' service's XML namespace, and XML serialization writes enum members by name, so renaming a
    ''' member changes the text on the wire. Reordering keeps the names but shifts the implicit
    ''' integer values, which run from True = 0 to Unknown = 9.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1")>  _
    <System.SerializableAttribute()>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum TheServiceResponse
        
        ''' <summary>
        ''' Brackets are needed because True is a reserved word. The member is still named True, so
        ''' it serializes as that text, and its value is the integer 0, not the Boolean True.
        ''' </summary>
        [True]
        
        ''' <summary>
        ''' Value 1. The members after it count up by one in declaration order, so inserting a
        ''' member here renumbers every member below it.
        ''' </summary>
        Server_AccountNameAlreadyUsed
        
        Server_AccountNotFound
        
        Server_InvalidCredentials
        
        Server_InvalidAccountName
        
        Server_ProductNotFound
        
        Server_ActivationInadequateLicenses
        
        Server_DeActivationError
        
        Server_LicenseAlreadyActivated
        
        ''' <summary>
        ''' Last member, value 9. A member added after it would get 10, and one inserted anywhere
        ''' above it would move Unknown to 10.
        ''' </summary>
        Unknown
    End Enum
    
    ''' <summary>
    ''' Carries the outcome of the Products getVersion call. Error, Cancelled and UserState live in
    ''' the base class, set through its constructor. The payload is kept only in the private results
    ''' array and is reached only through Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Products_getVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw return values of the call, in the order the caller supplied them. The array
        ''' reference itself is stored, so later changes to its contents by whoever built it show
        ''' through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code inside this assembly can build these args. The exception and
        ''' cancelled arguments go to the base class, and they decide whether Result throws later.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result takes two steps in a fixed order: the base-class check, then index 0 of
        ''' results. Only the first element is read, and any further elements are ignored.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before any data is touched: a TargetInvocationException wrapping Error if
                ' an error was recorded, otherwise an InvalidOperationException if the call was
                ' cancelled. A handler should therefore test Error and Cancelled before reading
                ' Result, or catch these exceptions.
                Me.RaiseExceptionIfNecessary
                ' With Option Strict Off, CType converts rather than merely casting. A Nothing
                ' element gives Nothing, and an Integer element 42 comes back as the text "42". If
                ' results is Nothing or empty, this line throws.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as the getVersion args, for the Products getUpdateInfo call; the first result
    ''' element is read back as a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Products_getUpdateInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Converts the same way as in the getVersion args: Nothing stays Nothing, and a
                ' non-string value is turned into its text.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of the Products Edit call, read as a String. The KnowledgeBase Edit args return a
    ''' Boolean instead, and the Announcements Edit args return an untyped Object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Products_EditCompletedEventArgs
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
    
    ''' <summary>
    ''' Outcome of the Pricing GetLicensePrice call. It is the only args class here whose Result is
    ''' a Double.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Pricing_GetLicensePriceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' Converting Nothing to Double gives 0, so an absent element reads the same as a
                ' price of zero. A string element such as "12.5" is parsed to 12.5, because Option
                ' Strict is off.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of the Pricing CreateQuote call, read back as a Boolean.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Pricing_CreateQuoteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing converts to False, so an absent element reads the same as a quote that
                ' was not created. A string element "True" is parsed to True.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of the Pricing GetPackages call. Result is typed Object and returned without
    ''' conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Pricing_GetPackagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                ' No cast is made, so the caller must know the element's actual type and convert
                ' it itself. A Nothing element is passed straight through.
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of the KnowledgeBase Create call, read as a Boolean. An absent element converts to
    ''' False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class KnowledgeBase_CreateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of the KnowledgeBase Get call, returned as the raw first element with no conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class KnowledgeBase_GetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of the KnowledgeBase Edit call, read as a Boolean. Nothing converts to False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class KnowledgeBase_EditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of the KnowledgeBase GetLastThreeItems call. The element comes back as an Object,
    ''' and this class does not check how many items it holds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class KnowledgeBase_GetLastThreeItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of the KnowledgeBase GetItems call, returned as the raw first element for the caller
    ''' to cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class KnowledgeBase_GetItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of the KnowledgeBase Search call, returned as an untyped Object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class KnowledgeBase_SearchCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of the KnowledgeBase GetRandomTestimonial call, read as a String. A Nothing element
    ''' stays Nothing, so a caller showing the text must allow for that.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class KnowledgeBase_GetRandomTestimonialCompletedEventArgs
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
    
    ''' <summary>
    ''' Outcome of the KnowledgeBase Delete call, read as a Boolean. A Nothing element converts to
    ''' False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class KnowledgeBase_DeleteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of the KnowledgeBase SearchDB call. It is the only args class here whose Result is a
    ''' DataSet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class KnowledgeBase_SearchDBCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' For a class type, CType is a true runtime cast. An element that is not a
                ' DataSet, or a type derived from it, throws InvalidCastException, while a Nothing
                ' element comes back as Nothing.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of the Announcements GetItems call, returned as an untyped Object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Announcements_GetItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of the Announcements Create call, read as a Boolean. Nothing converts to False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Announcements_CreateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of the Announcements Edit call. Unlike the other Edit args, it returns the raw
    ''' element as an Object, without conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Announcements_EditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of the IsConnected call, read as a Boolean.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IsConnectedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing element converts to False, so a missing answer reads the same as "not
                ' connected". A failed or cancelled call throws on the line above and never
                ' reaches this point.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for getVersion completion. The subscriber gets the raising object as
    ''' sender and the args as e, and should read e.Result only after checking e.Error and
    ''' e.Cancelled, because Result throws in either case.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Products_getVersionCompletedEventHandler(ByVal sender As Object, ByVal e As Products_getVersionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Products_getUpdateInfoCompletedEventHandler(ByVal sender As Object, ByVal e As Products_getUpdateInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Products_EditCompletedEventHandler(ByVal sender As Object, ByVal e As Products_EditCompletedEventArgs)
    
    ''' <summary>
    ''' A subscriber reads the price as a Double through e.Result, and a missing value arrives as 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Pricing_GetLicensePriceCompletedEventHandler(ByVal sender As Object, ByVal e As Pricing_GetLicensePriceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Pricing_CreateQuoteCompletedEventHandler(ByVal sender As Object, ByVal e As Pricing_CreateQuoteCompletedEventArgs)
    
    ''' <summary>
    ''' e.Result is an untyped Object here, so the subscriber performs the cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Pricing_GetPackagesCompletedEventHandler(ByVal sender As Object, ByVal e As Pricing_GetPackagesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub KnowledgeBase_CreateCompletedEventHandler(ByVal sender As Object, ByVal e As KnowledgeBase_CreateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub KnowledgeBase_GetCompletedEventHandler(ByVal sender As Object, ByVal e As KnowledgeBase_GetCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub KnowledgeBase_EditCompletedEventHandler(ByVal sender As Object, ByVal e As KnowledgeBase_EditCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub KnowledgeBase_GetLastThreeItemsCompletedEventHandler(ByVal sender As Object, ByVal e As KnowledgeBase_GetLastThreeItemsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub KnowledgeBase_GetItemsCompletedEventHandler(ByVal sender As Object, ByVal e As KnowledgeBase_GetItemsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub KnowledgeBase_SearchCompletedEventHandler(ByVal sender As Object, ByVal e As KnowledgeBase_SearchCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub KnowledgeBase_GetRandomTestimonialCompletedEventHandler(ByVal sender As Object, ByVal e As KnowledgeBase_GetRandomTestimonialCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub KnowledgeBase_DeleteCompletedEventHandler(ByVal sender As Object, ByVal e As KnowledgeBase_DeleteCompletedEventArgs)
    
    ''' <summary>
    ''' e.Result gives a DataSet, or Nothing if the first element was Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub KnowledgeBase_SearchDBCompletedEventHandler(ByVal sender As Object, ByVal e As KnowledgeBase_SearchDBCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Announcements_GetItemsCompletedEventHandler(ByVal sender As Object, ByVal e As Announcements_GetItemsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Announcements_CreateCompletedEventHandler(ByVal sender As Object, ByVal e As Announcements_CreateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Announcements_EditCompletedEventHandler(ByVal sender As Object, ByVal e As Announcements_EditCompletedEventArgs)
    
    ''' <summary>
    ''' Subscribers for IsConnected receive a Boolean Result, where False covers both a False answer
    ''' and an absent element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub IsConnectedCompletedEventHandler(ByVal sender As Object, ByVal e As IsConnectedCompletedEventArgs)
    
    ''' <summary>
    ''' Same (sender, e) shape as every handler in this file. The args type named in the signature
    ''' decides what e.Result returns.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Account_AuthenticateCompletedEventHandler(ByVal sender As Object, ByVal e As Account_AuthenticateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Account_ChangePurchaseStatusCompletedEventHandler(ByVal sender As Object, ByVal e As Account_ChangePurchaseStatusCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Account_CreateCompletedEventHandler(ByVal sender As Object, ByVal e As Account_CreateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Account_CreatePurchaseCompletedEventHandler(ByVal sender As Object, ByVal e As Account_CreatePurchaseCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Account_DeleteAccountCompletedEventHandler(ByVal sender As Object, ByVal e As Account_DeleteAccountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Account_EditCompletedEventHandler(ByVal sender As Object, ByVal e As Account_EditCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Account_EditPurchaseCompletedEventHandler(ByVal sender As Object, ByVal e As Account_EditPurchaseCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Account_EmailPasswordCompletedEventHandler(ByVal sender As Object, ByVal e As Account_EmailPasswordCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Account_ExistsCompletedEventHandler(ByVal sender As Object, ByVal e As Account_ExistsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Account_GetAccountsCompletedEventHandler(ByVal sender As Object, ByVal e As Account_GetAccountsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Account_GetCompletedEventHandler(ByVal sender As Object, ByVal e As Account_GetCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Account_GetLastPurchaseCompletedEventHandler(ByVal sender As Object, ByVal e As Account_GetLastPurchaseCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Account_GetLastPurchaseIDCompletedEventHandler(ByVal sender As Object, ByVal e As Account_GetLastPurchaseIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Account_GetPurchaseDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As Account_GetPurchaseDetailsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Account_GetPurchaseHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As Account_GetPurchaseHistoryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Account_ValidateCredentialsCompletedEventHandler(ByVal sender As Object, ByVal e As Account_ValidateCredentialsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Account_ValidateLicenseCompletedEventHandler(ByVal sender As Object, ByVal e As Account_ValidateLicenseCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for Memo Create completion, with the same (sender, e) pattern.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Memo_CreateCompletedEventHandler(ByVal sender As Object, ByVal e As Memo_CreateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Memo_DeleteCompletedEventHandler(ByVal sender As Object, ByVal e As Memo_DeleteCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Memo_EditCompletedEventHandler(ByVal sender As Object, ByVal e As Memo_EditCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Memo_GetCompletedEventHandler(ByVal sender As Object, ByVal e As Memo_GetCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Memo_GetDontOpenCloseCompletedEventHandler(ByVal sender As Object, ByVal e As Memo_GetDontOpenCloseCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Memo_GetMemosCompletedEventHandler(ByVal sender As Object, ByVal e As Memo_GetMemosCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for Products Create completion. It pairs with its args type the same way getVersion
    ''' and Edit do.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Products_CreateCompletedEventHandler(ByVal sender As Object, ByVal e As Products_CreateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Products_RetrieveAllCompletedEventHandler(ByVal sender As Object, ByVal e As Products_RetrieveAllCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub Products_SubmitRequestOrDefectCompletedEventHandler(ByVal sender As Object, ByVal e As Products_SubmitRequestOrDefectCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub PromotionalCode_CreateCompletedEventHandler(ByVal sender As Object, ByVal e As PromotionalCode_CreateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub PromotionalCode_DeleteCompletedEventHandler(ByVal sender As Object, ByVal e As PromotionalCode_DeleteCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub PromotionalCode_EditCompletedEventHandler(ByVal sender As Object, ByVal e As PromotionalCode_EditCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub PromotionalCode_GetAllCompletedEventHandler(ByVal sender As Object, ByVal e As PromotionalCode_GetAllCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for PromotionalCode GetPercentOff completion. The type of e.Result comes from its
    ''' args class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub PromotionalCode_GetPercentOffCompletedEventHandler(ByVal sender As Object, ByVal e As PromotionalCode_GetPercentOffCompletedEventArgs)
    
End Namespace
