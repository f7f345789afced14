' Defines the completion payloads and the XML-serializable data types for an asynchronous
' web-service client. Every CompletedEventArgs class here follows one pattern. A Friend
' constructor stores the raw results array and hands error, cancellation and user state to
' AsyncCompletedEventArgs. Its Result property then checks that state and converts element 0 to
' the type that call returns: Integer, String, String(), DataTable, DataSet or LicenseInfo.
' LicenseInfo, ScriptVariable and JsonSerializedScriptVariable are property bags whose public
' read/write properties and implicit parameterless constructor let XmlSerializer build, fill and
' write them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ServerUtilities
    
    ''' <summary>
    ''' DebuggerStepThroughAttribute makes the debugger step over this class's members instead of
    ''' into them. Every class in this file carries the same attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ExecuteScript1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array reference is kept, not copied. Later changes to the caller's array therefore
        ''' show through Result. Only index 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend scope means only code in the same assembly can create one. The base class exposes
        ''' exception, cancelled and userState as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' VB requires the base constructor call to come first. Once it returns, Error,
            ' Cancelled and UserState are fixed for this instance.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' the call failed, or an InvalidOperationException when it was cancelled. Result
                ' therefore never hands back a value from a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' CType from Object to Integer uses VB's runtime conversion rather than a plain
                ' unbox. A boxed 42 passes through, the string "42" becomes 42, and Nothing
                ' becomes 0, so a 0 alone does not show that a value arrived.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ExecuteScript2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Each class below declares its own copy of this field, constructor and Result rather than
        ''' sharing a base. Any change to the pattern has to be repeated in every one of them.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor does not check results. A Nothing or empty array is accepted here and
        ''' only fails later, when Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' A handler may read Result without first checking Cancelled or Error. Any
                ' exception then comes from this line, inside the handler.
                Me.RaiseExceptionIfNecessary
                ' If the error and cancellation checks pass but the array is empty, index 0 throws
                ' IndexOutOfRangeException. A Nothing array throws NullReferenceException instead.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ExecuteScriptCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' The check runs on every read, so reading Result twice on a failed call throws
                ' twice.
                Me.RaiseExceptionIfNecessary
                ' The conversion follows VB rules, so a boxed Boolean True would come back as -1,
                ' not 1.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ExecuteSqlCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored by reference like the others. The DataTable reached through Result is the
            ' same object on every read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Checks state before the cast, so a cancelled call throws even when element 0
                ' holds a table.
                Me.RaiseExceptionIfNecessary
                ' DataTable is a reference type, so this CType is a cast, not a conversion.
                ' Nothing comes back as Nothing, and an element of any other type throws
                ' InvalidCastException. Because the same table is returned each time, edits one
                ' handler makes are seen by any other reader of these args.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ExecuteSqlNonQueryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Nothing distinguishes these args from the other Integer-returning classes except
            ' their type. Handlers are bound by the event's delegate type, not by the shape of the
            ' data.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Integer conversion as above. A Long or Double element outside Integer range
                ' throws OverflowException rather than wrapping. For example, 3000000000 fails,
                ' while 12.0 becomes 12.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ExecuteSqlResultAsBase64StringCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The constructor accepts any element type. A mismatch is only found when Result
            ' converts element 0.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' String conversion keeps Nothing as Nothing rather than turning it into an empty
                ' string, so test for Nothing before using the text. A non-String element such as
                ' a boxed 5 is turned into "5".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ExecuteSqlResultAsStringCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Same String conversion. The text is passed on untouched, with no trimming or
                ' parsing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetAppSettingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as is. The base class never inspects results, so a successful call with an
            ' empty array only fails when Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing and an empty string pass through as different values, so callers can
                ' tell an absent result from a blank one.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetAvailableUpdatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                Me.RaiseExceptionIfNecessary
                ' Cast as in ExecuteSqlCompletedEventArgs. A DataSet element would throw
                ' InvalidCastException here, because DataSet does not derive from DataTable.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetConfigUtilitySettingsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Same String conversion as the other String results. No parsing of the returned
                ' text happens in this class.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetDatabaseProviderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returned text is not trimmed or normalised, so comparisons by callers see
                ' exactly what arrived.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetDownloadUrlCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Same String conversion. A Nothing element reaches the handler as Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetFromCacheCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing and an empty string pass through unchanged and stay distinguishable.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetLicenseInfo1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LicenseInfo
            Get
                Me.RaiseExceptionIfNecessary
                ' LicenseInfo is the class defined further down this file. The cast returns the
                ' same deserialized object on every read, so changes made through Result persist
                ' on these args.
                Return CType(Me.results(0),LicenseInfo)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetLicenseInfo2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LicenseInfo
            Get
                Me.RaiseExceptionIfNecessary
                ' Same cast as GetLicenseInfo1CompletedEventArgs. A Nothing element returns
                ' Nothing, so property reads on the result need a Nothing check first.
                Return CType(Me.results(0),LicenseInfo)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetLicenseInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LicenseInfo
            Get
                Me.RaiseExceptionIfNecessary
                ' Any element that is not a LicenseInfo, such as a String, throws
                ' InvalidCastException rather than being converted.
                Return CType(Me.results(0),LicenseInfo)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetMonitorAppSettingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' String conversion as elsewhere. No parsing or validation of the text happens
                ' here.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetMonitorDirectoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returned exactly as converted, with no checks on the text's form.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetMonitorLogsDirectoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Same String conversion. Nothing stays Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetMonitorPIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Integer conversion as above. An element of Nothing reads as 0, which callers
                ' cannot tell apart from a real 0.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetMonitorVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Kept as a String, so no version parsing or comparison happens in this class.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetOverrideSettingsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Same String conversion. Nothing and an empty string remain different values.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetServerIpsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' Array cast, not conversion: the array object itself is returned. Callers sharing
                ' these args therefore see each other's edits to its elements. Nothing stays
                ' Nothing, and an empty array stays empty rather than failing.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetServiceManagerLogsDirectoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Same String conversion as the other String results.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetTemporaryDirectoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Same String conversion. The text is not checked here.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetUpdateDetailsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Cast as for the DataTable results. A lone DataTable element throws
                ' InvalidCastException here, because a DataSet is required.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.solneza.com/Monitor/Standard/ServerUtilities"),  _
     System.Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class JsonSerializedScriptVariable
        
        ''' <summary>
        ''' Backing fields for the three string properties. All start as Nothing, and XmlSerializer
        ''' omits any member still Nothing when writing.
        ''' </summary>
        Private nameField As String
        
        Private valueField As String
        
        ''' <summary>
        ''' Type is held as free text beside Value. Nothing in this class checks that Value matches
        ''' it.
        ''' </summary>
        Private typeField As String
        
        '''<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                ' Setters store the value with no validation, so any string, including Nothing, is
                ' accepted.
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Value() As String
            Get
                ' Returns the stored string itself. There is no conversion or decoding here,
                ' whatever format the text is in.
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Type() As String
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.solneza.com/Monitor/Standard/ServerUtilities"),  _
     System.Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class LicenseInfo
        
        ''' <summary>
        ''' Backing fields for the license properties. XmlSerializer reads and writes them only
        ''' through the public properties, so a field without a public read/write property would not
        ''' travel in the message.
        ''' </summary>
        Private licenseKeyField As String
        
        Private licenseNameField As String
        
        Private licenseCompanyField As String
        
        ''' <summary>
        ''' Date is a value type, so when the message carries no value it stays at Date.MinValue
        ''' rather than Nothing.
        ''' </summary>
        Private lastUpdateField As Date
        
        Private licensedVersionField As String
        
        Private isDemoField As Boolean
        
        ''' <summary>
        ''' Unlike LastUpdate, this expiry is kept as a String. No date parsing or range check
        ''' happens in this class.
        ''' </summary>
        Private demoExpiresField As String
        
        ''' <summary>
        ''' Integer and Boolean fields default to 0 and False. After deserialization, an absent
        ''' value therefore cannot be told apart from an explicit 0 or False.
        ''' </summary>
        Private remoteServersField As Integer
        
        Private lastStatusField As Integer
        
        Private lastMessageField As String
        
        Private enabledField As Boolean
        
        Private userRemoteServersField As Integer
        
        Private requiredUserRemoteServersField As Integer
        
        ''' <summary>
        ''' The two Integer arrays start as Nothing. Their getters hand out the stored array itself,
        ''' so edits to its elements change this object.
        ''' </summary>
        Private dedicatedServersField() As Integer
        
        Private dedicatedPackagesField() As Integer
        
        Private allowedIPsField As String
        
        ''' <summary>
        ''' Stored and written out in full whenever this object is serialized, like every other
        ''' string field here.
        ''' </summary>
        Private apiKeyField As String
        
        Private isCommunityField As Boolean
        
        Private masterServiceLimitField As Integer
        
        Private totalServiceLimitField As Integer
        
        '''<remarks/>
        Public Property LicenseKey() As String
            Get
                Return Me.licenseKeyField
            End Get
            Set
                Me.licenseKeyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LicenseName() As String
            Get
                Return Me.licenseNameField
            End Get
            Set
                Me.licenseNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LicenseCompany() As String
            Get
                Return Me.licenseCompanyField
            End Get
            Set
                Me.licenseCompanyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastUpdate() As Date
            Get
                Return Me.lastUpdateField
            End Get
            Set
                Me.lastUpdateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LicensedVersion() As String
            Get
                Return Me.licensedVersionField
            End Get
            Set
                Me.licensedVersionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsDemo() As Boolean
            Get
                Return Me.isDemoField
            End Get
            Set
                Me.isDemoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DemoExpires() As String
            Get
                Return Me.demoExpiresField
            End Get
            Set
                Me.demoExpiresField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RemoteServers() As Integer
            Get
                Return Me.remoteServersField
            End Get
            Set
                ' No range check, so a negative count is accepted and kept.
                Me.remoteServersField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastStatus() As Integer
            Get
                Return Me.lastStatusField
            End Get
            Set
                Me.lastStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastMessage() As String
            Get
                Return Me.lastMessageField
            End Get
            Set
                Me.lastMessageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Enabled() As Boolean
            Get
                Return Me.enabledField
            End Get
            Set
                Me.enabledField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UserRemoteServers() As Integer
            Get
                Return Me.userRemoteServersField
            End Get
            Set
                Me.userRemoteServersField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RequiredUserRemoteServers() As Integer
            Get
                Return Me.requiredUserRemoteServersField
            End Get
            Set
                Me.requiredUserRemoteServersField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DedicatedServers() As Integer()
            Get
                Return Me.dedicatedServersField
            End Get
            Set
                ' The setter keeps the caller's array reference, so later changes to that array
                ' show up here too.
                Me.dedicatedServersField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DedicatedPackages() As Integer()
            Get
                Return Me.dedicatedPackagesField
            End Get
            Set
                ' Same reference semantics as DedicatedServers. Assigning Nothing clears the list
                ' rather than emptying it.
                Me.dedicatedPackagesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AllowedIPs() As String
            Get
                Return Me.allowedIPsField
            End Get
            Set
                Me.allowedIPsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ApiKey() As String
            Get
                Return Me.apiKeyField
            End Get
            Set
                Me.apiKeyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsCommunity() As Boolean
            Get
                Return Me.isCommunityField
            End Get
            Set
                Me.isCommunityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MasterServiceLimit() As Integer
            Get
                Return Me.masterServiceLimitField
            End Get
            Set
                Me.masterServiceLimitField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TotalServiceLimit() As Integer
            Get
                Return Me.totalServiceLimitField
            End Get
            Set
                ' Like every setter in LicenseInfo, this assigns directly. The limits are not
                ' compared with each other or with the remote-server counts.
                Me.totalServiceLimitField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.solneza.com/Monitor/Standard/ServerUtilities"),  _
     System.Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ScriptVariable
        
        ''' <summary>
        ''' Plain field pair with no validation. Value is typed Object, unlike the String Value of
        ''' JsonSerializedScriptVariable.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' Whatever runtime type is assigned decides how XmlSerializer writes this member. A type
        ''' the serializer was not told about makes serialization fail with
        ''' InvalidOperationException.
        ''' </summary>
        Private valueField As Object
        
        '''<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Value() As Object
            Get
                ' Returns the stored object as is. Callers must cast it themselves, since no
                ' conversion happens here.
                Return Me.valueField
            End Get
            Set
                ' Any value, including Nothing, is accepted and replaces the previous one.
                Me.valueField = value
            End Set
        End Property
    End Class
End Namespace
