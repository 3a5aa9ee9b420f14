' Acts as a SOAP client for a remote service with two operations: a license activation check and a
' news fetch. Each public method sends its arguments by operation name through the inherited
' Invoke or InvokeAsync and reads the first element of the reply array as the return value. For
' the asynchronous news fetch, getNewsAsync starts the call, OngetNewsOperationCompleted receives
' the completion, wraps it in getNewsCompletedEventArgs and raises getNewsCompleted. Handlers read
' Result, which rethrows any failure or cancellation instead of returning text.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Pinkie.pinkieWeb
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="pinkieWebServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class pinkieWebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the completion callback so getNewsAsync builds the delegate on its first call and
        ''' reuses it afterwards.
        ''' </summary>
        Private getNewsOperationCompleted As System.Threading.SendOrPostCallback
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint address is read from application settings at construction, so changing
            ' that setting redirects every new instance.
            Me.Url = Global.My.MySettings.Default.pinkieWebService
        End Sub
        
        '''<remarks/>
        Public Event getNewsCompleted As getNewsCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/activateLicense", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function activateLicense(ByVal version As String, ByVal actString As String) As Boolean
            ' The argument order must match the service parameters version then actString, and the
            ' reply's first element holds the Boolean result.
            Dim results() As Object = Me.Invoke("activateLicense", New Object() {version, actString})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getNews", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getNews() As String
            ' An empty argument array is sent because getNews takes no parameters.
            Dim results() As Object = Me.Invoke("getNews", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Sub getNewsAsync()
            ' Lazily creates the callback, so repeated async calls do not allocate a new delegate
            ' each time.
            If (Me.getNewsOperationCompleted Is Nothing) Then
                Me.getNewsOperationCompleted = AddressOf Me.OngetNewsOperationCompleted
            End If
            ' Nothing is passed as user state, so the completion args of every pending getNews
            ' call carry the same UserState.
            Me.InvokeAsync("getNews", New Object(-1) {}, Me.getNewsOperationCompleted, Nothing)
        End Sub
        
        ''' <summary>
        ''' Invoked when InvokeAsync finishes, and arg is expected to be an
        ''' InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OngetNewsOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the completion is dropped and the reply is never read.
            If (Not (Me.getNewsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and cancellation are passed through so that Result can rethrow them to the
                ' handler.
                RaiseEvent getNewsCompleted(Me, New getNewsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getNewsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply values from the web service call. Result reads the first element as the news
        ''' text.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend scope means only code in this assembly can create these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the call failed or was cancelled, so a value is returned only after
                ' the call completed successfully.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub getNewsCompletedEventHandler(ByVal sender As Object, ByVal e As Pinkie.pinkieWeb.getNewsCompletedEventArgs)
    
End Namespace
