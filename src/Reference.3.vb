' Carries the outcome of an asynchronous AddUpdateMembersAtQH web service call to its completion
' handler. The delegate defines the handler signature, and the event args hold the raw results
' array along with the error, the cancellation flag and the caller's state. Reading either typed
' property first rethrows any failure or cancellation, then casts one slot of the array.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub AddUpdateMembersAtQHCompletedEventHandler(ByVal sender As Object, ByVal e As AddUpdateMembersAtQHCompletedEventArgs)

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Class AddUpdateMembersAtQHCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Slot 0 holds the Boolean outcome and slot 1 the accompanying text.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Boolean
        Get
            ' Throws if the call failed or was cancelled, so the results array is not read after a
            ' failure.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property xResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' If this slot is Nothing, CType returns Nothing rather than throwing.
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class
