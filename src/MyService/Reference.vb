' Client proxy for a SOAP web service, giving each remote operation a local method. The
' constructor takes the endpoint address from the application settings. Each method packs its
' arguments into an Object array in the order they are declared and passes the array to Invoke
' under the operation's name. Invoke sends a document/literal request to Url, and the method casts
' element 0 of the returned array to its declared type. The completed-event-args classes hold a
' results array of the same shape for asynchronous completions, and the delegates give handler
' signatures for those events.
Option Strict On
Option Explicit On


Namespace MyService
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="UploadServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UploadService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Reads the endpoint once, at construction, so a settings change made later reaches only
        ''' proxies created after it; an existing instance keeps its address unless Url is assigned
        ''' again.
        ''' </summary>
        Public Sub New()
            ' The base SoapHttpClientProtocol must be initialized first, so its defaults are in
            ' place before the Url assignment below.
            MyBase.New
            ' Every call made through this instance goes to this address, and callers may reassign
            ' Url after construction to point the proxy at another server.
            Me.Url = Global.TestOnlineSupport.My.MySettings.Default.URL
        End Sub
        
        ''' <summary>
        ''' The SOAPAction and namespaces in this attribute must match what the service expects.
        ''' With Wrapped parameter style, each parameter is sent as a child element named after the
        ''' parameter, so renaming FileName, buffer or Offset changes the request XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AppendChunk", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AppendChunk(ByVal FileName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal buffer() As Byte, ByVal Offset As Long)
            ' The XmlElement DataType of base64Binary makes buffer travel as base64 text, so a
            ' 4-byte chunk is sent as 8 characters. Because this is a Sub, the array that Invoke
            ' returns is discarded, and server faults or network errors reach the caller as
            ' exceptions.
            Me.Invoke("AppendChunk", New Object() {FileName, buffer, Offset})
        End Sub
        
        ''' <summary>
        ''' The method is found by the name passed to Invoke, so the string "Login" and this
        ''' method's name must stay identical.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Login", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Login(ByVal teacherID As String, ByVal pass As String) As Boolean
            ' The array positions must follow the parameter order, so that teacherID and pass are
            ' serialized under their own element names.
            Dim results() As Object = Me.Invoke("Login", New Object() {teacherID, pass})
            ' Element 0 of results is the return value. Option Strict forces an explicit CType to
            ' unbox it to Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Wrapped style sends tenFile as the single child element of the XoaFile request element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/XoaFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub XoaFile(ByVal tenFile As String)
            ' No return value is read, so completion is signalled only by the absence of an
            ' exception.
            Me.Invoke("XoaFile", New Object() {tenFile})
        End Sub
        
        ''' <summary>
        ''' All four values are sent as strings, and no conversion or validation happens on this
        ''' side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MakeOperation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub MakeOperation(ByVal ngay As String, ByVal Time As String, ByVal Operation As String, ByVal TeacherID As String)
            ' The order is ngay, Time, Operation, TeacherID; swapping two entries would send each
            ' value under the other's element name.
            Me.Invoke("MakeOperation", New Object() {ngay, Time, Operation, TeacherID})
        End Sub
        
        ''' <summary>
        ''' getDateTime takes no arguments and returns a string array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getDateTime", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getDateTime() As String()
            ' New Object(-1) {} has an upper bound of -1, which makes an empty array: the
            ' operation gets no parameters, yet Invoke still needs a non-null array.
            Dim results() As Object = Me.Invoke("getDateTime", New Object(-1) {})
            ' The response element is deserialized as a String array and cast here, so callers
            ' index into it directly.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' The four strings ClassID, made, tende and tenmon are passed through unchanged in this
        ''' order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getDataTable", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getDataTable(ByVal ClassID As String, ByVal made As String, ByVal tende As String, ByVal tenmon As String) As System.Data.DataSet
            ' DataSet implements IXmlSerializable, which lets its schema and rows travel in the
            ' SOAP body and be rebuilt here as a full DataSet.
            Dim results() As Object = Me.Invoke("getDataTable", New Object() {ClassID, made, tende, tenmon})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The single str argument is forwarded as is, and the server decides how to interpret it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fillDatable", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fillDatable(ByVal str As String) As System.Data.DataTable
            ' The result is cast to DataTable, so any change to the response type on the service
            ' side breaks this cast at run time.
            Dim results() As Object = Me.Invoke("fillDatable", New Object() {str})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        ''' <summary>
        ''' Three strings go out, mamon, khoikt and tenmonclient, and a Boolean comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReadDatabaseServer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReadDatabaseServer(ByVal mamon As String, ByVal khoikt As String, ByVal tenmonclient As String) As Boolean
            ' The Object array order must match the parameter list, because Invoke maps array
            ' slots to parameters by position.
            Dim results() As Object = Me.Invoke("ReadDatabaseServer", New Object() {mamon, khoikt, tenmonclient})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The name excuteComand is spelled exactly as the remote operation and the SOAPAction, so
        ''' it must not be corrected on this side alone.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/excuteComand", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function excuteComand(ByVal str As String) As Boolean
            ' Returns the Boolean the server reports; a failure that raises a SOAP fault arrives
            ' here as an exception, not as False.
            Dim results() As Object = Me.Invoke("excuteComand", New Object() {str})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' countTable takes one string and returns an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/countTable", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function countTable(ByVal str As String) As Integer
            ' The boxed Integer in element 0 is unboxed by CType; a null result element would
            ' convert to 0.
            Dim results() As Object = Me.Invoke("countTable", New Object() {str})
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Ping takes no arguments and checks reachability.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ping", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Ping() As Boolean
            ' An unreachable server makes Invoke throw, typically a WebException, so callers that
            ' want a True/False health check must catch that exception themselves.
            Dim results() As Object = Me.Invoke("Ping", New Object(-1) {})
            Return CType(results(0),Boolean)
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array produced by an asynchronous Ping call; element 0 is the Boolean return
        ''' value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Being Friend, only code in this assembly can create it. The base class records the
        ''' error, the cancellation flag and the caller's userState token.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws when the call failed or was cancelled: a TargetInvocationException
                ' wrapping Error, or an InvalidOperationException when Cancelled is set. Handlers
                ' should check Error and Cancelled before they read Result.
                Me.RaiseExceptionIfNecessary
                ' Reached only after a successful call, so element 0 is present.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMaxRequestLengthCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for the GetMaxRequestLength completion, kept so that Result can read it
        ''' later.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same construction as the other args classes; the array is stored as given, without being
        ''' copied.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                ' Guards Result the same way, so a failed call surfaces only when the value is
                ' read.
                Me.RaiseExceptionIfNecessary
                ' The return value travels as a Long, so a limit larger than Integer.MaxValue
                ' still fits.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LoginCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array from an asynchronous Login call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Forwards the error, cancellation and userState to the base before the results are kept.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' A failed login call throws here instead of returning False, which keeps
                ' transport errors apart from rejected credentials.
                Me.RaiseExceptionIfNecessary
                ' The Boolean in slot 0 is the value the service returned for Login.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getDateTimeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for getDateTime, whose slot 0 holds a String array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the completion data for later reading through Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' Raises the stored error, if any, before the array is handed out.
                Me.RaiseExceptionIfNecessary
                ' Returns the same array instance that is held in results, so changes made by a
                ' caller are visible to later reads of Result.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateExamCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for the CreateExam completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base class keeps userState, so the caller can match this completion to the request
        ''' that started it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' Reading Result on a cancelled operation throws InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' Unboxes the Integer return value from slot 0.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getDataTableCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array holding the DataSet from getDataTable.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps a reference to the array, not a copy of it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Rethrows any stored failure before the DataSet is exposed.
                Me.RaiseExceptionIfNecessary
                ' Hands back the deserialized DataSet as stored.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReadDatabaseServerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array from ReadDatabaseServer, with its Boolean in slot 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor pattern; the async machinery supplies all four values.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' A transport or server error surfaces here instead of appearing as False.
                Me.RaiseExceptionIfNecessary
                ' Unboxes the Boolean result.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class fillDatableCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array carrying the DataTable from fillDatable.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the completion state for Result to read later.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Throws if the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' The cast fails at run time if slot 0 holds anything other than a DataTable.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class excuteComandCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for excuteComand.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The exception, cancelled flag and userState go to the base class unchanged.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Surfaces the stored error at the point where the value is read.
                Me.RaiseExceptionIfNecessary
                ' Boolean return value from slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class countTableCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for countTable, whose slot 0 holds an Integer.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the array for the Result property that follows.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' The last args class follows the same rule: check before reading.
                Me.RaiseExceptionIfNecessary
                ' Unboxes the Integer count returned by the service.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub AppendChunkCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub CreateExamCompletedEventHandler(ByVal sender As Object, ByVal e As CreateExamCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetMaxRequestLengthCompletedEventHandler(ByVal sender As Object, ByVal e As GetMaxRequestLengthCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub LoginCompletedEventHandler(ByVal sender As Object, ByVal e As LoginCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub MakeOperationCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub PingCompletedEventHandler(ByVal sender As Object, ByVal e As PingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub ReadDatabaseServerCompletedEventHandler(ByVal sender As Object, ByVal e As ReadDatabaseServerCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub XoaFileCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub countTableCompletedEventHandler(ByVal sender As Object, ByVal e As countTableCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub excuteComandCompletedEventHandler(ByVal sender As Object, ByVal e As excuteComandCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub fillDatableCompletedEventHandler(ByVal sender As Object, ByVal e As fillDatableCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub getDataTableCompletedEventHandler(ByVal sender As Object, ByVal e As getDataTableCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub getDateTimeCompletedEventHandler(ByVal sender As Object, ByVal e As getDateTimeCompletedEventArgs)
    
End Namespace
