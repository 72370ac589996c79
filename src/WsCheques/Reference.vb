Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WsCheques
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AbreLoteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' These are the raw return values of the AbreLote call. Result reads only the first slot.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' This constructor is Friend, so only code in this assembly can build one. When exception
        ''' is Nothing and cancelled is False, results must hold the answer at index 0, or reading
        ''' Result throws.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class stores exception, cancelled and userState as Error, Cancelled and
            ' UserState. The first two decide whether Result throws.
            MyBase.New(exception, cancelled, userState)
            ' The field holds a reference to the caller's array, not a copy. Later writes to that
            ' array change what Result returns.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' This check must stay ahead of the read below. If the call failed, its error is
                ' rethrown wrapped in a TargetInvocationException, and a cancelled call throws
                ' InvalidOperationException. Without the check, a failed call would show up as an
                ' index or cast error instead of its real cause. Callers who want no exception
                ' should test Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Only index 0 is read, and any further elements are ignored. An empty array
                ' throws IndexOutOfRangeException and a Nothing array throws
                ' NullReferenceException. CType from Object to Integer uses the Visual Basic
                ' runtime conversion, so a Nothing element reads as 0. That cannot be told apart
                ' from a real answer of zero.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AbreLoteRemesasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for the AbreLoteRemesas call, kept as it was handed in. Result is the
        ''' only member that reads it, and it reads only slot 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' No argument is checked here. A Nothing or empty array is accepted and fails only later,
        ''' when Result is read on a call that neither failed nor was cancelled.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Visual Basic requires MyBase.New to be the first statement, so Error, Cancelled and
            ' UserState are fixed before the results field is assigned.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' The base checks Error before Cancelled. If it got both an exception and
                ' cancelled = True, the caller gets the TargetInvocationException, not the
                ' InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' Check first, then index 0. A Nothing element reads as 0 here too.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CierraLotesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer of the CierraLotes call, stored as Object. The base class keeps no copy of
        ''' it, so Result can get its value only from this array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No other member of this class assigns the field, so the reference set here does not
            ' change for the life of the object.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' With Option Strict Off, the conversion after this check goes through the Visual
                ' Basic runtime. A boxed Double 2.5 gives 2 and 3.5 gives 4 by banker's rounding,
                ' a String "12" gives 12, and a Long above 2147483647 throws OverflowException.
                Me.RaiseExceptionIfNecessary
                ' The count comes from index 0 after the check. A zero may also mean the element
                ' was Nothing.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetLotesXFechaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer stays untyped until Result narrows slot 0 to DataSet. A wrong type is found
        ''' only when Result is read, not when this object is built.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState is passed through untouched and comes back as UserState, so a handler that
        ''' started several GetLotesXFecha requests can tell which one completed.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Nothing is cached here. Every read of Result repeats the error and cancellation
                ' check, so a failed call throws on each access, not just the first.
                Me.RaiseExceptionIfNecessary
                ' This is a reference cast. A Nothing element comes back as Nothing, so callers
                ' must check before touching Tables, and an element of another type throws
                ' InvalidCastException. Every read returns the same DataSet instance, so edits
                ' made by one reader are seen by the next.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetLotesXFechaRemesasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the GetLotesXFechaRemesas answer in the same single-slot layout as the other
        ''' DataSet results in this namespace.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' exception becomes the Error property. Reading Error or Cancelled never throws; only
        ''' Result does.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' For a failed call, the thrown TargetInvocationException carries the original
                ' exception as InnerException. That is the same object Error returns.
                Me.RaiseExceptionIfNecessary
                ' The DataSet comes back from index 0 by reference cast. It may be Nothing.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetLotesXFechaGeneracionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for GetLotesXFechaGeneracion, read only at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is stored without validation. Its length is looked at only indirectly, by
            ' the index in Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' When cancelled is True and no exception was given, this throws
                ' InvalidOperationException and slot 0 is never read. A cancelled call can
                ' therefore carry an empty or Nothing array without causing a second error.
                Me.RaiseExceptionIfNecessary
                ' The same rules apply as for GetLotesXFecha. Check for Nothing before use.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetLotesXFechaGeneracionRemesasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for GetLotesXFechaGeneracionRemesas.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Nothing stored here is reset later, so the answer stays readable for as long as
            ' these event arguments are held.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' The order is the same as elsewhere: the error check stays ahead of the index, so
                ' a failed call reports its own exception.
                Me.RaiseExceptionIfNecessary
                ' The result may be Nothing, and every read returns the same DataSet instance.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ModificaLoteChequesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for ModificaLoteCheques. Slot 0 is converted to Integer on every read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The array comes first, then the three values for the base, which takes them in the order
        ''' exception, cancelled, userState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' A Boolean in slot 0 also converts under the Visual Basic runtime: True reads as
                ' -1 and False as 0.
                Me.RaiseExceptionIfNecessary
                ' The Integer is read from index 0 only after the check passes. Nothing becomes 0.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getLoteFechaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for getLoteFecha, kept by reference.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Storing the array is the constructor's only work of its own. All conversion waits
            ' until Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Each read of Result repeats this check and the cast. Nothing is cached, so
                ' reading it in a loop costs one check per read but returns the same object.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element passes through as Nothing, and an element of another type
                ' throws InvalidCastException.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetLotesAbiertosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for GetLotesAbiertos.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Only a reference is stored, so the DataSet in slot 0 stays reachable for as long as
            ' this object is.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' This throws on both failure and cancellation. Only a call with Error set to
                ' Nothing and Cancelled set to False gets past this line.
                Me.RaiseExceptionIfNecessary
                ' The shared DataSet instance is returned on every read. Copy it before editing if
                ' other readers rely on it.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UP_EstadoLoteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for UP_EstadoLote.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The three values go to the base unchanged. This class adds nothing to them.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' A String in slot 0 that is not a number, such as "abc", passes this check and
                ' then throws InvalidCastException in the conversion below.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element and a real zero both read as 0 here.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetArchivosGeneradosRemesasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for GetArchivosGeneradosRemesas. Slot 0 is read as Integer.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The reference is kept as given. No element is converted until Result runs.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' The conversion below rounds half to even, so a Decimal 7.5 in slot 0 reads as 8
                ' and 6.5 reads as 6.
                Me.RaiseExceptionIfNecessary
                ' The result is an Integer despite the name. A Nothing element converts to 0.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ConsultaLotesUserIDXSucursalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' ConsultaLotesUserIDXSucursal and the numbered classes 1, 2 and 3 below have the same
        ''' field, constructor and Result. Only the type name differs, so a handler written for one
        ''' works for the others once the type is changed.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' This stores its arguments and does nothing else. No event is raised and no work is
        ''' started here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' A failed or cancelled call throws here, before slot 0 is looked at.
                Me.RaiseExceptionIfNecessary
                ' The DataSet may be Nothing, and a cast to the wrong type throws.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ConsultaLotesUserIDXSucursal1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The same single-slot array as ConsultaLotesUserIDXSucursal.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The assignment comes after the base constructor, so the base state is already set
            ' when the field is stored.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' This works the same as ConsultaLotesUserIDXSucursal: check, then a reference
                ' cast of index 0.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ConsultaLotesUserIDXSucursal2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for ConsultaLotesUserIDXSucursal2.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No copy of the array is made, and no length is checked.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' This reads the same slot with the same rules. The result may be Nothing.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ConsultaLotesUserIDXSucursal3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for ConsultaLotesUserIDXSucursal3.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' A Nothing results array is accepted here. It causes NullReferenceException only if
        ''' Result is read on a call that succeeded.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Only the first element is used, and a Nothing element is returned as Nothing.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ConsultaLotesXSucursalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for ConsultaLotesXSucursal.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' exception, cancelled and userState become Error, Cancelled and UserState on the base.
        ''' They decide whether Result throws.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' The error check runs again on every read, so catch or pre-check Error.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Rep_ObtenIncompletosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for Rep_ObtenIncompletos.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is kept as handed in. Result is the only reader.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' The check comes first, so an exception thrown here always comes from the call
                ' itself, never from the array.
                Me.RaiseExceptionIfNecessary
                ' The result is the DataSet from index 0 and can be Nothing.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetChequesXLoteErrorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for GetChequesXLoteError.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor stores its arguments and does nothing more.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' A cancelled call throws InvalidOperationException here, even when slot 0 holds a
                ' DataSet.
                Me.RaiseExceptionIfNecessary
                ' An element that is not a DataSet throws InvalidCastException here.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ConsultaTotalesSucursalesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for ConsultaTotalesSucursales.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Only a reference is stored, so the DataSet is shared, not duplicated, between this
            ' object and whoever built the array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' The error check runs on each read, so wrapping one read in Try does not protect
                ' a later one.
                Me.RaiseExceptionIfNecessary
                ' The same DataSet instance is handed back on each read.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ValidaEstatusLoteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for ValidaEstatusLote. Result converts slot 0 to EstatusLote.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No check of the element's type happens here. A mismatch shows up only when Result is
            ' read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As EstatusLote
            Get
                ' The error and cancellation check runs first, so a failed status call never
                ' yields a status value.
                Me.RaiseExceptionIfNecessary
                ' The status is converted to EstatusLote. If the element cannot be converted to
                ' that type, reading Result throws instead of returning a default.
                Return CType(Me.results(0),EstatusLote)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ValidaEstatusLote1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The same layout as ValidaEstatusLote, under a separate type name.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The reference is stored as given, and slot 0 is untouched until Result reads it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As EstatusLote
            Get
                ' EstatusLote is a class with no members, so the conversion below is a reference
                ' cast. A Nothing slot comes back as Nothing, not as a default status, and must be
                ' checked before use.
                Me.RaiseExceptionIfNecessary
                ' This follows the same rule as ValidaEstatusLote: check first, then convert index
                ' 0 to EstatusLote.
                Return CType(Me.results(0),EstatusLote)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ConsultaRemesasXSucursalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for ConsultaRemesasXSucursal.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is not validated. An empty one fails only when Result is read on a call
            ' that succeeded.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' This throws for a failed or cancelled call before the DataSet is cast.
                Me.RaiseExceptionIfNecessary
                ' Check for Nothing before reading Tables from this result.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTotalSobrantesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for GetTotalSobrantes. Slot 0 is read as Integer.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The field is set once here and read only by Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' The result is an Integer, so a fractional value in slot 0 is rounded: a Double
                ' 10.5 gives 10 and 11.5 gives 12.
                Me.RaiseExceptionIfNecessary
                ' The total comes back as an Integer. A Nothing element reads as 0.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTotalSobrantesByLoteIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for GetTotalSobrantesByLoteID.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The reference is kept without a copy or a length check.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' A value in slot 0 beyond the Integer range, such as a Long 3000000000, passes
                ' this check and then throws OverflowException in the conversion.
                Me.RaiseExceptionIfNecessary
                ' This works the same as GetTotalSobrantes: index 0, with Nothing read as 0.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTotalNoCompensableCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for GetTotalNoCompensable.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is stored as given, and nothing else in this class writes to it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' This runs before the conversion, so a failed call never produces a 0 from an
                ' empty slot.
                Me.RaiseExceptionIfNecessary
                ' The Integer is taken from index 0 after the check, and zero is ambiguous with
                ' Nothing.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTotalNoCompensableByLoteIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for GetTotalNoCompensableByLoteID.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The field is assigned once and never reset.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' Past this check, a numeric String in slot 0, such as "25", converts to 25
                ' through the Visual Basic runtime.
                Me.RaiseExceptionIfNecessary
                ' The same rules apply as for GetTotalNoCompensable.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetFaltantesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for GetFaltantes. Slot 0 is read as Integer.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No validation happens here. A Nothing array throws NullReferenceException only when
            ' Result is read on a call that succeeded.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' If the base got an exception, this rethrows it wrapped, and the index below is
                ' never reached.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element reads as 0, and an empty array throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Con_RepLoteZonaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for Con_RepLoteZona.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The reference is stored as given. Result casts slot 0 on each read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Failure or cancellation throws here on every read, before the cast.
                Me.RaiseExceptionIfNecessary
                ' This is a reference cast of index 0. The result can be Nothing.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Con_RepLoteZona1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for Con_RepLoteZona1, in the same layout as Con_RepLoteZona.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The field is set once, after the base constructor.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' The base checks Error before Cancelled, so a call with both set throws
                ' TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' This follows the Con_RepLoteZona rules, and the result may be Nothing.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Con_RepLotePlazaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for Con_RepLotePlaza.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No copy of the array is made, and no element is checked.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Only a call with no error and no cancellation reaches the cast below.
                Me.RaiseExceptionIfNecessary
                ' An element that is not a DataSet throws InvalidCastException.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Con_RepLotePlaza1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for Con_RepLotePlaza1, in the same layout as Con_RepLotePlaza.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is kept by reference and read only by Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' The exception thrown here for a failed call wraps the one passed to the
                ' constructor.
                Me.RaiseExceptionIfNecessary
                ' This follows the Con_RepLotePlaza rules. Check for Nothing before use.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Con_RepLoteSucCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for Con_RepLoteSuc.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Storing the reference is all this constructor does beyond the base call.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' A cancelled call throws InvalidOperationException here, whatever slot 0 holds.
                Me.RaiseExceptionIfNecessary
                ' The same DataSet instance is returned on every read.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Con_RepLoteSuc1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for Con_RepLoteSuc1, in the same layout as Con_RepLoteSuc.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The field is assigned only here.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' This runs before the cast, so an empty array on a failed call reports the call's
                ' own error.
                Me.RaiseExceptionIfNecessary
                ' This follows the Con_RepLoteSuc rules, and the result may be Nothing.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Con_RepLoteLotesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for Con_RepLoteLotes.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The reference is stored without a length check. Result indexes slot 0 directly.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' This throws for failure or cancellation on each read, so the result cannot be
                ' read past a failed call.
                Me.RaiseExceptionIfNecessary
                ' Only index 0 is read, and any extra elements are ignored.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Con_RepLoteLotes1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for Con_RepLoteLotes1, in the same layout as Con_RepLoteLotes.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is kept as handed in.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' The original error is available as InnerException of the exception thrown here.
                Me.RaiseExceptionIfNecessary
                ' This follows the Con_RepLoteLotes rules. A Nothing element passes through.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Con_RepLoteDetalleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for Con_RepLoteDetalle.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No element is converted at construction. The cast happens in Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' A failed call throws here on every read of Result.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Con_RepLoteDetalleTotalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for Con_RepLoteDetalleTotal.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The field is set once and read only by Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' The check stays first, so a failed call is never mistaken for an empty or
                ' Nothing result.
                Me.RaiseExceptionIfNecessary
                ' The result can be Nothing, and an element of another type throws
                ' InvalidCastException.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ExisteDMCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result converts slot 0 to Boolean through the Visual Basic runtime because Option Strict
        ''' is Off. An Integer 0 gives False, any other number such as 5 gives True, and the String
        ''' "True" gives True.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is stored without checking, so a non-convertible element surfaces only
            ' when Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' As with the other results, a failed or cancelled call throws here before the
                ' flag is read.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element converts to False. A missing answer and a real False look the
                ' same to the caller.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DMCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The answer array for DM. Result casts slot 0 to DataSet.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The reference is kept as given, with no length or type check.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' This throws for a failed or cancelled call before slot 0 is looked at.
                Me.RaiseExceptionIfNecessary
                ' The DataSet comes from index 0 by reference cast and may be Nothing.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WsChequesSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class WsCheques
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Sub New()
            ' The base SOAP client is built first, and only then is Url filled in. Calls made
            ' through this instance go to the address from the settings unless Url is changed
            ' later.
            MyBase.New
            ' The address is read from the application settings once, here. Changing the setting
            ' afterwards does not redirect an instance that already exists; set Url on that
            ' instance instead.
            Me.Url = Global.CrtGeneracionElberio.My.MySettings.Default.CrtGeneracionElberio_WsCheques_WsCheques
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ValidarTicketCifrado", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ValidarTicketCifrado(ByVal ticket As String, ByRef respuesta As Respuesta)
            ' Invoke blocks until the reply arrives. Values go into the array in parameter order,
            ' and respuesta is sent too, since a ByRef parameter travels both ways. A SOAP fault
            ' from the server is raised as SoapException.
            Dim results() As Object = Me.Invoke("ValidarTicketCifrado", New Object() {ticket, respuesta})
            ' With no return value, slot 0 holds the returned respuesta, which replaces the
            ' caller's variable. The reference cast may give Nothing.
            respuesta = CType(results(0),Respuesta)
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActualizaTicket", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ActualizaTicket(ByVal ticket As IDTicket, ByRef respuesta As Respuesta)
            ' This follows the pattern of ValidarTicketCifrado, except the ticket is an IDTicket
            ' object whose UsrID and RespuestaID properties are serialized into the request.
            Dim results() As Object = Me.Invoke("ActualizaTicket", New Object() {ticket, respuesta})
            ' The caller's respuesta variable is overwritten by the reply's value, even if it
            ' already held an object.
            respuesta = CType(results(0),Respuesta)
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ObtenLogin", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ObtenLogin(ByVal usrID As String, ByVal proyectoID As Integer, ByVal ip As String) As IDTicket
            ' The order usrID, proyectoID, ip must match the method's parameter order, because
            ' Invoke maps array slots to message parts by position.
            Dim results() As Object = Me.Invoke("ObtenLogin", New Object() {usrID, proyectoID, ip})
            ' The IDTicket returned here is the type that ActualizaTicket, GetDocumentosFecha and
            ' the other calls below take as ticket. It may be Nothing.
            Return CType(results(0),IDTicket)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDocumentosFecha", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocumentosFecha(ByVal ticket As IDTicket, ByVal proyectoID As Integer, ByVal tipoLoteID As Integer, ByVal moneda As Integer, ByVal fecha As Date, ByVal estadoID As Integer) As System.Data.DataSet
            ' Six values go in signature order. fecha is a Date, and the XML serializer writes it
            ' as a date and time, so its time part is sent along with the day.
            Dim results() As Object = Me.Invoke("GetDocumentosFecha", New Object() {ticket, proyectoID, tipoLoteID, moneda, fecha, estadoID})
            ' Unlike the event-argument classes, there is no error check here. A failure inside
            ' Invoke leaves this function as an exception directly, and a Nothing slot returns
            ' Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetExtemporaneosFecha", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetExtemporaneosFecha(ByVal ticket As IDTicket, ByVal proyectoID As Integer, ByVal tipoLoteID As Integer, ByVal moneda As Integer, ByVal fecha As Date, ByVal estadoID As Integer) As System.Data.DataSet
            ' The same parameters and order as GetDocumentosFecha. The name passed to Invoke
            ' selects this method's own SOAP attribute, so it must stay equal to the function's
            ' name.
            Dim results() As Object = Me.Invoke("GetExtemporaneosFecha", New Object() {ticket, proyectoID, tipoLoteID, moneda, fecha, estadoID})
            ' The result may be Nothing, so check it before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ModificaEstadoXLote", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ModificaEstadoXLote(ByVal ticket As IDTicket, ByVal proyectoID As Integer, ByVal loteID As Integer, ByVal estadoID As Integer) As Boolean
            ' proyectoID, loteID and estadoID are boxed Integers. The server's answer comes back
            ' in slot 0.
            Dim results() As Object = Me.Invoke("ModificaEstadoXLote", New Object() {ticket, proyectoID, loteID, estadoID})
            ' Under Option Strict Off this is the runtime Boolean conversion. A Nothing slot reads
            ' as False, the same as a genuine False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ContestaImagenChequeCifrado", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ContestaImagenChequeCifrado(ByVal ticket As IDTicket, ByVal proyectoID As Integer, ByVal plazaSuc As String, ByVal ruta As String) As ImagenCheque
            ' plazaSuc and ruta are plain strings and are sent as given.
            Dim results() As Object = Me.Invoke("ContestaImagenChequeCifrado", New Object() {ticket, proyectoID, plazaSuc, ruta})
            ' The ImagenCheque holds two byte arrays. Either may be Nothing, so check each before
            ' use.
            Return CType(results(0),ImagenCheque)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExecuteDataSet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteDataSet(ByVal ticket As IDTicket, ByVal proyectoID As Integer, ByVal procedimiento As String, ByVal parametros As String) As System.Data.DataSet
            ' procedimiento and parametros go out as given, with no checking or escaping on this
            ' side, and parametros travels as a single string.
            Dim results() As Object = Me.Invoke("ExecuteDataSet", New Object() {ticket, proyectoID, procedimiento, parametros})
            ' The DataSet in slot 0 comes back by reference cast and may be Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class IDTicket
        
        '''<remarks/>
        Public Property UsrID As String
        
        '''<remarks/>
        Public Property RespuestaID As String
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Respuesta
        
        '''<remarks/>
        Public Property RespuestaID As String
        
        '''<remarks/>
        Public Property DescripcionRespuesta As String
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ImagenCheque
        
        '''<remarks/>
        Public Property ImagenAnverso As Byte()
        
        '''<remarks/>
        Public Property ImagenReverso As Byte()
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class EstatusLote
    End Class
    
End Namespace
