Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

''' <summary>
''' Results of an ActivateMember call, read by position from the results array: 0 is the Boolean
''' success flag, 1 the Member_Data, 2 the member DataSet, 3 the message text. Every property
''' rethrows the call's failure or cancellation, so check Error and Cancelled before reading any
''' of them. DebuggerStepThrough makes the debugger step over these getters, so put breakpoints
''' in the handler instead.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ActivateMemberCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Each getter reads a fixed slot of this array. Changing an index reads a different value,
    ''' or fails the CType with an InvalidCastException when the slot holds another type.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Friend, so only code in this assembly builds these. The base class keeps exception,
    ''' cancelled and userState and exposes them as Error, Cancelled and UserState.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' VB requires the base constructor call as the first statement, so the error, cancellation
        ' and user state are in place before the results array is attached.
        MyBase.New(exception, cancelled, userState)
        ' Keeps the given array reference as is and copies nothing, so later writes to that
        ' array show through the properties.
        Me.results = results
    End Sub

    ''' <summary>
    ''' CType here converts at run time rather than just casting, because slot 0 is typed Object: a
    ''' Boolean True passes through, the String "True" also gives True, and an Integer 1 gives True
    ''' and 0 gives False. A String such as "yes" throws InvalidCastException.
    ''' </summary>
    Public ReadOnly Property Result() As Boolean
        Get
            ' Throws a TargetInvocationException wrapping Error when the call failed, or an
            ' InvalidOperationException when it was cancelled. In those cases results may not
            ' hold usable values, so this check must come before the index.
            Me.RaiseExceptionIfNecessary
            ' Under Option Strict Off a Nothing in slot 0 converts to False, so a missing flag
            ' reads as failure rather than throwing.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property

    ''' <summary>
    ''' The target type is Member_Data, so a slot 1 holding an object of an unrelated class makes
    ''' this getter throw InvalidCastException rather than return an empty value.
    ''' </summary>
    Public ReadOnly Property memberData() As Member_Data
        Get
            ' Every getter repeats the same guard, so after a failed call the property a handler
            ' touches first is the one that throws.
            Me.RaiseExceptionIfNecessary
            ' Reference-typed slots pass Nothing through unchanged. A True in Result does not
            ' by itself prove that memberData is set.
            Return CType(Me.results(1),Member_Data)
        End Get
    End Property

    ''' <summary>
    ''' Hands back the very DataSet object stored in slot 2, so tables or rows a handler changes are
    ''' seen by every later read of this property on the same event args.
    ''' </summary>
    Public ReadOnly Property dsMemberData() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' This slot is separate from slot 1, so the DataSet can be present or Nothing
            ' independently of memberData.
            Return CType(Me.results(2),System.Data.DataSet)
        End Get
    End Property

    ''' <summary>
    ''' For a String target, CType converts whatever the slot holds. Nothing stays Nothing, and a
    ''' number such as 42 comes back as the text "42", so test for Nothing before calling String
    ''' members on the result.
    ''' </summary>
    Public ReadOnly Property strResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Index 3 is the highest this class reads. An array with fewer than four elements
            ' throws IndexOutOfRangeException here even when the call itself succeeded.
            Return CType(Me.results(3),String)
        End Get
    End Property
End Class

''' <summary>
''' e is built even when the call failed or was cancelled, so a handler must test e.Error and
''' e.Cancelled before reading e.Result or any other result property.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub ActivateMemberCompletedEventHandler(ByVal sender As Object, ByVal e As ActivateMemberCompletedEventArgs)

''' <summary>
''' AddUpdateMembersAtHQ results: slot 0 is the success flag and slot 1 is xResultText. There is
''' no data slot to read.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class AddUpdateMembersAtHQCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Only indexes 0 and 1 of this array are read, and any further elements are ignored.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' The userState passed in is returned untouched through UserState, which lets one handler
    ''' match a completion to the call that started it when several are outstanding.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' A Nothing array is stored here without complaint. It fails only later, as a
        ' NullReferenceException inside a getter once the guard has passed.
        Me.results = results
    End Sub

    ''' <summary>
    ''' Example: results {True, "done"} reads as Result True and xResultText "done". Results
    ''' {Nothing, Nothing} reads as False and Nothing, with no exception.
    ''' </summary>
    Public ReadOnly Property Result() As Boolean
        Get
            ' The exception raised here carries the call's Error as its InnerException, so a
            ' handler that catches it must look there for the real cause.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property

    Public ReadOnly Property xResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' The message is at slot 1 here, whereas ActivateMember keeps it at slot 3. Handler
            ' code moved between these classes has to follow the property names, since the same
            ' kind of value lives at different indexes.
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

''' <summary>
''' Handler type for AddUpdateMembersAtHQ completion. Sender arrives as Object, so a handler that
''' needs the raising object must cast it first.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub AddUpdateMembersAtHQCompletedEventHandler(ByVal sender As Object, ByVal e As AddUpdateMembersAtHQCompletedEventArgs)

''' <summary>
''' Only a method with exactly this parameter list can be attached, and the type of e fixes which
''' result properties that handler can read.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub AutoUpdateDataSetToHQCompletedEventHandler(ByVal sender As Object, ByVal e As AutoUpdateDataSetToHQCompletedEventArgs)

''' <summary>
''' ClearRegisterMobileDevice uses the same two-slot layout as AddUpdateMembersAtHQ, the flag
''' and then xResultText.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ClearRegisterMobileDeviceCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Indexed at 0 and 1 only, and no getter checks the array length before indexing.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Takes the same four arguments in the same order as every results constructor in this
    ''' document, so only the shape of the array differs between them.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    ''' <summary>
    ''' Once the guard passes, Error is Nothing and Cancelled is False. A False here therefore comes
    ''' from slot 0 itself and is the only sign that the outcome was unsuccessful.
    ''' </summary>
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property

    ''' <summary>
    ''' The message is named xResultText, as in AddUpdateMembersAtHQ, not strResultText as in many
    ''' of the other results classes here.
    ''' </summary>
    Public ReadOnly Property xResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

''' <summary>
''' Handler type for ClearRegisterMobileDevice. Its e offers Result and xResultText besides the base
''' Error, Cancelled and UserState.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub ClearRegisterMobileDeviceCompletedEventHandler(ByVal sender As Object, ByVal e As ClearRegisterMobileDeviceCompletedEventArgs)

''' <summary>
''' ContentLastUpdate results: 0 is the flag, 1 an array of News_CategoryData, 2 strResultText.
''' The array passes through as Nothing when the slot is empty, so check it before looping.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ContentLastUpdateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Three slots are read: 0, 1 and 2.
    ''' </summary>
    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    ''' <summary>
    ''' Reading Result alone never touches slot 1, so a slot 1 of the wrong type goes unnoticed
    ''' until contentData is read.
    ''' </summary>
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property

    ''' <summary>
    ''' A cast from Object to an array type works only when slot 1 holds an array whose element type
    ''' is News_CategoryData or derives from it. An Object() array holding such items still throws
    ''' InvalidCastException.
    ''' </summary>
    Public ReadOnly Property contentData() As News_CategoryData()
        Get
            Me.RaiseExceptionIfNecessary
            ' Example: an empty array in slot 1 comes back as that empty array and For Each runs
            ' zero times. Only Nothing needs a separate test.
            Return CType(Me.results(1),News_CategoryData())
        End Get
    End Property

    Public ReadOnly Property strResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' The message sits at index 2 because the array takes index 1.
            Return CType(Me.results(2),String)
        End Get
    End Property
End Class

''' <summary>
''' Handler type for ContentLastUpdate. Its e exposes the array through contentData, so a handler
''' tests that for Nothing before looping over it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub ContentLastUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As ContentLastUpdateCompletedEventArgs)

''' <summary>
''' ContentSection results: the flag at 0 and strResultText at 1, with no data slot.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ContentSectionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Two slots, 0 and 1, are read.
    ''' </summary>
    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    ''' <summary>
    ''' With no data slot, this flag and the message are all a handler learns from ContentSection
    ''' beyond the base properties.
    ''' </summary>
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property

    Public ReadOnly Property strResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Slot 1 holds the message here because no data slot precedes it.
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

''' <summary>
''' Handler for ContentSection completion, receiving the two-slot event args declared just above.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub ContentSectionCompletedEventHandler(ByVal sender As Object, ByVal e As ContentSectionCompletedEventArgs)

''' <summary>
''' Handler type for ExportDataSetToBranch completion. A handler reads the outcome only through the
''' properties of its e argument.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub ExportDataSetToBranchCompletedEventHandler(ByVal sender As Object, ByVal e As ExportDataSetToBranchCompletedEventArgs)

''' <summary>
''' GetMemberAndData completion handler type, with the same sender-and-e shape as every other
''' delegate in this document.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub GetMemberAndDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetMemberAndDataCompletedEventArgs)

''' <summary>
''' GetMember completion handler type. As with the others, sender is Object and must be cast if the
''' handler needs it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub GetMemberCompletedEventHandler(ByVal sender As Object, ByVal e As GetMemberCompletedEventArgs)

''' <summary>
''' GetNotActivateMember uses the same four slots and property names as ActivateMember (flag,
''' Member_Data, DataSet, strResultText), so handling code can read either one the same way.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetNotActivateMemberCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Four slots, 0 through 3, in the ActivateMember order.
    ''' </summary>
    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    ''' <summary>
    ''' Example: results {False, Nothing, Nothing, "not found"} reads as Result False and
    ''' strResultText "not found" without raising, since no Error was set.
    ''' </summary>
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property

    Public ReadOnly Property memberData() As Member_Data
        Get
            Me.RaiseExceptionIfNecessary
            ' Fails with InvalidCastException if slot 1 holds something other than a Member_Data,
            ' for instance a DataSet placed at the wrong index.
            Return CType(Me.results(1),Member_Data)
        End Get
    End Property

    Public ReadOnly Property dsMemberData() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' Same slot and type as dsMemberData in ActivateMember, so one helper that takes a
            ' DataSet can serve both handlers.
            Return CType(Me.results(2),System.Data.DataSet)
        End Get
    End Property

    Public ReadOnly Property strResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' The highest index read here is 3, so the array needs at least four elements.
            Return CType(Me.results(3),String)
        End Get
    End Property
End Class

''' <summary>
''' GetNotActivateMember handler type. Because its event args mirror those of ActivateMember, both
''' handlers can share logic once each has read its own e.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub GetNotActivateMemberCompletedEventHandler(ByVal sender As Object, ByVal e As GetNotActivateMemberCompletedEventArgs)

''' <summary>
''' GetSoftwareVersion results: 0 is the flag, 1 a Softwareversion_Data, 2 strResultText.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetSoftwareVersionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Three slots: the flag, a Softwareversion_Data and the message.
    ''' </summary>
    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' The guard runs first here as well, so a cancelled GetSoftwareVersion call raises
            ' InvalidOperationException from this getter instead of returning a flag.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property

    ''' <summary>
    ''' Whatever Result says, this getter returns only what slot 1 holds, so a handler checks the
    ''' value before reading its members.
    ''' </summary>
    Public ReadOnly Property softwareData() As Softwareversion_Data
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),Softwareversion_Data)
        End Get
    End Property

    Public ReadOnly Property strResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' The message is at slot 2, after the Softwareversion_Data.
            Return CType(Me.results(2),String)
        End Get
    End Property
End Class

''' <summary>
''' GetSoftwareVersion handler type. Its e exposes the version record through softwareData.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub GetSoftwareVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetSoftwareVersionCompletedEventArgs)

''' <summary>
''' ImportDataCRMToHQ results: 0 is the flag, 1 dsData, 2 the message. Here the message property
''' is xResultText, not strResultText.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ImportDataCRMToHQCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Three slots: the flag, a DataSet and the message.
    ''' </summary>
    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' Example: an Integer 0 in slot 0 reads as False and any nonzero Integer, such as 2,
            ' reads as True, since converting a number to Boolean tests it against zero.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property

    Public ReadOnly Property dsData() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' dsData can be Nothing even when Result is True, because the getter passes along
            ' whatever slot 1 holds.
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property

    Public ReadOnly Property xResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' The message is xResultText, not strResultText, at slot 2.
            Return CType(Me.results(2),String)
        End Get
    End Property
End Class

''' <summary>
''' ImportDataCRMToHQ handler type. Its e offers Result, dsData and xResultText.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub ImportDataCRMToHQCompletedEventHandler(ByVal sender As Object, ByVal e As ImportDataCRMToHQCompletedEventArgs)

''' <summary>
''' ImportEVoucherSyncLogDataSetToHQ uses the same layout and property names as
''' ImportDataCRMToHQ.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ImportEVoucherSyncLogDataSetToHQCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Same three-slot layout as ImportDataCRMToHQ.
    ''' </summary>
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

    Public ReadOnly Property dsData() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' CType checks only that slot 1 is a DataSet. Whether its tables hold the expected
            ' columns is left to the handler.
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property

    Public ReadOnly Property xResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Reads slot 2 as text, converting any non-string value there to its string form.
            Return CType(Me.results(2),String)
        End Get
    End Property
End Class

''' <summary>
''' ImportEVoucherSyncLogDataSetToHQ handler type. Its e has the same properties as the one for
''' ImportDataCRMToHQ, but the two types are distinct and one cannot be passed where the other is
''' expected.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub ImportEVoucherSyncLogDataSetToHQCompletedEventHandler(ByVal sender As Object, ByVal e As ImportEVoucherSyncLogDataSetToHQCompletedEventArgs)

''' <summary>
''' ImportRewardPointSummaryAtHQ handler type. The e class named in its signature decides what the
''' handler can read.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub ImportRewardPointSummaryAtHQCompletedEventHandler(ByVal sender As Object, ByVal e As ImportRewardPointSummaryAtHQCompletedEventArgs)

''' <summary>
''' ImportSaleTransactionCRM results: 0 is the flag, 1 SyncJSonString, 2 ResponseText.
''' SyncJSonString comes back as a plain String, and nothing here parses or checks it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ImportSaleTransactionCRMCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Three slots: the flag, then two strings.
    ''' </summary>
    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' A True here says only what slot 0 holds. It does not show that SyncJSonString
            ' contains anything.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property

    ''' <summary>
    ''' Slots 1 and 2 are both Strings, so swapping their indexes would compile and run without
    ''' error while returning the wrong text. Only the index tells them apart.
    ''' </summary>
    Public ReadOnly Property SyncJSonString() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' A non-string value in slot 1 would be converted to its text form rather than
            ' rejected.
            Return CType(Me.results(1),String)
        End Get
    End Property

    Public ReadOnly Property ResponseText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' ResponseText is a third message name, alongside strResultText and xResultText.
            Return CType(Me.results(2),String)
        End Get
    End Property
End Class

''' <summary>
''' ImportSaleTransactionCRM handler type. Its e exposes Result, SyncJSonString and ResponseText.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub ImportSaleTransactionCRMCompletedEventHandler(ByVal sender As Object, ByVal e As ImportSaleTransactionCRMCompletedEventArgs)

''' <summary>
''' ImportSummarySaleByDateToHQ handler type, with the usual Object sender and typed e.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub ImportSummarySaleByDateToHQCompletedEventHandler(ByVal sender As Object, ByVal e As ImportSummarySaleByDateToHQCompletedEventArgs)

''' <summary>
''' Member_UpdatePackage results: the flag at 0 and resultText at 1, a message name that differs
''' from both strResultText and xResultText.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class Member_UpdatePackageCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Two slots: the flag and the message.
    ''' </summary>
    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' As in every class here, slot 0 is converted to Boolean only after the guard, so a
            ' failed call throws rather than reading False.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property

    Public ReadOnly Property resultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' The message is at slot 1, since no data slot comes before it.
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

''' <summary>
''' Member_UpdatePackage handler type. Its e offers Result and resultText.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub Member_UpdatePackageCompletedEventHandler(ByVal sender As Object, ByVal e As Member_UpdatePackageCompletedEventArgs)

''' <summary>
''' Payment_Paybyvoucher results: 0 is the flag, 1 dsData, 2 resultText.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class Payment_PaybyvoucherCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Three slots: the flag, a DataSet and the message.
    ''' </summary>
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

    Public ReadOnly Property dsData() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' A Nothing in slot 1 comes back as Nothing rather than an empty DataSet, so a handler
            ' checks it before reading Tables.
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property

    Public ReadOnly Property resultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' resultText sits at slot 2 here and uses the same name as in Member_UpdatePackage.
            Return CType(Me.results(2),String)
        End Get
    End Property
End Class

''' <summary>
''' Payment_Paybyvoucher handler type. Its e offers Result, dsData and resultText.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub Payment_PaybyvoucherCompletedEventHandler(ByVal sender As Object, ByVal e As Payment_PaybyvoucherCompletedEventArgs)

''' <summary>
''' Prepaid_GetPrepaidData results: 0 is the flag, 1 a single PrepaidInfo_Data, 2 a DataSet, 3
''' strResultText.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class Prepaid_GetPrepaidDataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Four slots, 0 through 3.
    ''' </summary>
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

    Public ReadOnly Property prepaidData() As PrepaidInfo_Data
        Get
            Me.RaiseExceptionIfNecessary
            ' Slot 1 must hold a single PrepaidInfo_Data. An array of them, as the list results
            ' carry, throws InvalidCastException here.
            Return CType(Me.results(1),PrepaidInfo_Data)
        End Get
    End Property

    Public ReadOnly Property dsPrepaidData() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' The DataSet sits at slot 2, between the typed record and the message.
            Return CType(Me.results(2),System.Data.DataSet)
        End Get
    End Property

    Public ReadOnly Property strResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' The message is at slot 3, the last slot read.
            Return CType(Me.results(3),String)
        End Get
    End Property
End Class

''' <summary>
''' Prepaid_GetPrepaidData handler type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub Prepaid_GetPrepaidDataCompletedEventHandler(ByVal sender As Object, ByVal e As Prepaid_GetPrepaidDataCompletedEventArgs)

''' <summary>
''' Prepaid_GetPrepaidDataFromCardID uses the same layout and property names as
''' Prepaid_GetPrepaidData.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class Prepaid_GetPrepaidDataFromCardIDCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Same four-slot layout as Prepaid_GetPrepaidData.
    ''' </summary>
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

    Public ReadOnly Property prepaidData() As PrepaidInfo_Data
        Get
            Me.RaiseExceptionIfNecessary
            ' Same slot and type as prepaidData in Prepaid_GetPrepaidData, so code that reads the
            ' record can be shared between the two handlers.
            Return CType(Me.results(1),PrepaidInfo_Data)
        End Get
    End Property

    Public ReadOnly Property dsPrepaidData() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' Slot 2 again holds the DataSet, independent of whether slot 1 is set.
            Return CType(Me.results(2),System.Data.DataSet)
        End Get
    End Property

    Public ReadOnly Property strResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(3),String)
        End Get
    End Property
End Class

''' <summary>
''' Prepaid_GetPrepaidDataFromCardID handler type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub Prepaid_GetPrepaidDataFromCardIDCompletedEventHandler(ByVal sender As Object, ByVal e As Prepaid_GetPrepaidDataFromCardIDCompletedEventArgs)

''' <summary>
''' Prepaid_GetPrepaidListFromMember follows the Prepaid_GetPrepaidData layout, but slot 1 is an
''' array of PrepaidInfo_Data, read through prepaidDataList, and it can be Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class Prepaid_GetPrepaidListFromMemberCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Four slots, with slot 1 holding an array rather than a single record.
    ''' </summary>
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

    Public ReadOnly Property prepaidDataList() As PrepaidInfo_Data()
        Get
            Me.RaiseExceptionIfNecessary
            ' Example: an array of three PrepaidInfo_Data gives prepaidDataList.Length 3, and an
            ' empty array gives Length 0. Nothing gives Nothing, and reading Length on it throws
            ' NullReferenceException.
            Return CType(Me.results(1),PrepaidInfo_Data())
        End Get
    End Property

    Public ReadOnly Property dsPrepaidData() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' The DataSet at slot 2 is read separately from the array, so one may be present while
            ' the other is Nothing.
            Return CType(Me.results(2),System.Data.DataSet)
        End Get
    End Property

    Public ReadOnly Property strResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' The message is at slot 3, as in the single-record Prepaid results.
            Return CType(Me.results(3),String)
        End Get
    End Property
End Class

''' <summary>
''' Prepaid_GetPrepaidListFromMember handler type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub Prepaid_GetPrepaidListFromMemberCompletedEventHandler(ByVal sender As Object, ByVal e As Prepaid_GetPrepaidListFromMemberCompletedEventArgs)

''' <summary>
''' Prepaid_PrepaidCardInfo results: 0 is the flag, 1 cardData, 2 strResultText. Unlike the
''' GetPrepaidData calls it has no DataSet slot, so the message sits at 2, not 3.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class Prepaid_PrepaidCardInfoCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Three slots: the flag, a card record and the message.
    ''' </summary>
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

    Public ReadOnly Property cardData() As PrepaidInfo_Data
        Get
            Me.RaiseExceptionIfNecessary
            ' Same index and type as prepaidData in the GetPrepaidData results, exposed here under
            ' the name cardData.
            Return CType(Me.results(1),PrepaidInfo_Data)
        End Get
    End Property

    Public ReadOnly Property strResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Index 2 here, not 3, because no DataSet slot comes before it.
            Return CType(Me.results(2),String)
        End Get
    End Property
End Class

''' <summary>
''' Prepaid_PrepaidCardInfo handler type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub Prepaid_PrepaidCardInfoCompletedEventHandler(ByVal sender As Object, ByVal e As Prepaid_PrepaidCardInfoCompletedEventArgs)

''' <summary>
''' Prepaid_PrepaidCardInfoFromCardNo uses the same three-slot layout as
''' Prepaid_PrepaidCardInfo.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class Prepaid_PrepaidCardInfoFromCardNoCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Same three-slot layout as Prepaid_PrepaidCardInfo.
    ''' </summary>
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

    Public ReadOnly Property cardData() As PrepaidInfo_Data
        Get
            Me.RaiseExceptionIfNecessary
            ' Slot 1 must be a single PrepaidInfo_Data, as in Prepaid_PrepaidCardInfo.
            Return CType(Me.results(1),PrepaidInfo_Data)
        End Get
    End Property

    Public ReadOnly Property strResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(2),String)
        End Get
    End Property
End Class

''' <summary>
''' Prepaid_PrepaidCardInfoFromCardNo handler type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub Prepaid_PrepaidCardInfoFromCardNoCompletedEventHandler(ByVal sender As Object, ByVal e As Prepaid_PrepaidCardInfoFromCardNoCompletedEventArgs)

''' <summary>
''' Prepaid_SearchPrepaidListFromCardNo uses the same layout and property names as
''' Prepaid_GetPrepaidListFromMember.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class Prepaid_SearchPrepaidListFromCardNoCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Four slots, with an array at slot 1.
    ''' </summary>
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

    Public ReadOnly Property prepaidDataList() As PrepaidInfo_Data()
        Get
            Me.RaiseExceptionIfNecessary
            ' The element type rule is the same as for prepaidDataList in
            ' Prepaid_GetPrepaidListFromMember: the array must be typed PrepaidInfo_Data or a
            ' derived type.
            Return CType(Me.results(1),PrepaidInfo_Data())
        End Get
    End Property

    Public ReadOnly Property dsPrepaidData() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(2),System.Data.DataSet)
        End Get
    End Property

    Public ReadOnly Property strResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' The message is at slot 3.
            Return CType(Me.results(3),String)
        End Get
    End Property
End Class

''' <summary>
''' Prepaid_SearchPrepaidListFromCardNo handler type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub Prepaid_SearchPrepaidListFromCardNoCompletedEventHandler(ByVal sender As Object, ByVal e As Prepaid_SearchPrepaidListFromCardNoCompletedEventArgs)

''' <summary>
''' PromotionPackage_GetPromotionPackageFromMemberID results: 0 is the flag, 1
''' dsPromotionPackageData, 2 strResultText.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class PromotionPackage_GetPromotionPackageFromMemberIDCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Three slots: the flag, a DataSet and the message.
    ''' </summary>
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

    Public ReadOnly Property dsPromotionPackageData() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' The package data arrives only as a DataSet, with no typed record slot beside it.
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property

    Public ReadOnly Property strResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' The message is at slot 2.
            Return CType(Me.results(2),String)
        End Get
    End Property
End Class

''' <summary>
''' PromotionPackage_GetPromotionPackageFromMemberID handler type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub PromotionPackage_GetPromotionPackageFromMemberIDCompletedEventHandler(ByVal sender As Object, ByVal e As PromotionPackage_GetPromotionPackageFromMemberIDCompletedEventArgs)

''' <summary>
''' PromotionPackage_GetPromotionPackageFromPackageID uses the same layout and property names as
''' the lookup by member ID.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class PromotionPackage_GetPromotionPackageFromPackageIDCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Same three-slot layout as the lookup by member ID.
    ''' </summary>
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

    Public ReadOnly Property dsPromotionPackageData() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' Same index and type as dsPromotionPackageData in the member ID results.
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property

    Public ReadOnly Property strResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(2),String)
        End Get
    End Property
End Class

''' <summary>
''' PromotionPackage_GetPromotionPackageFromPackageID handler type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub PromotionPackage_GetPromotionPackageFromPackageIDCompletedEventHandler(ByVal sender As Object, ByVal e As PromotionPackage_GetPromotionPackageFromPackageIDCompletedEventArgs)

''' <summary>
''' RetrieveMemberDataSetFromMemberID results: 0 is the flag, 1 dsMemberData, 2 strResultText.
''' Unlike ActivateMember, the DataSet sits at slot 1 and there is no Member_Data.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RetrieveMemberDataSetFromMemberIDCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Three slots: the flag, a DataSet and the message.
    ''' </summary>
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

    Public ReadOnly Property dsMemberData() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' Slot 1 here against slot 2 in ActivateMember, for a property with the same name and
            ' type. The index, not the name, decides what is read.
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property

    Public ReadOnly Property strResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' The message is at slot 2, one lower than in ActivateMember.
            Return CType(Me.results(2),String)
        End Get
    End Property
End Class

''' <summary>
''' RetrieveMemberDataSetFromMemberID handler type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub RetrieveMemberDataSetFromMemberIDCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveMemberDataSetFromMemberIDCompletedEventArgs)

''' <summary>
''' SearchMember completion handler type, with the usual Object sender and typed e.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub SearchMemberCompletedEventHandler(ByVal sender As Object, ByVal e As SearchMemberCompletedEventArgs)

''' <summary>
''' SearchMemberForCheckReNewMember completion handler type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub SearchMemberForCheckReNewMemberCompletedEventHandler(ByVal sender As Object, ByVal e As SearchMemberForCheckReNewMemberCompletedEventArgs)

''' <summary>
''' SearchSummaryPoint results: 0 is the flag, 1 a SummaryPoint_Data, 2 strResultText. The
''' property is named memberData as in the member calls, but its type is SummaryPoint_Data, not
''' Member_Data.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class SearchSummaryPointCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Three slots: the flag, a SummaryPoint_Data and the message.
    ''' </summary>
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

    ''' <summary>
    ''' CType throws InvalidCastException if slot 1 holds anything that is not a SummaryPoint_Data,
    ''' so sharing handler code with the member results by property name alone does not work.
    ''' </summary>
    Public ReadOnly Property memberData() As SummaryPoint_Data
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),SummaryPoint_Data)
        End Get
    End Property

    Public ReadOnly Property strResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' The message is at slot 2.
            Return CType(Me.results(2),String)
        End Get
    End Property
End Class

''' <summary>
''' SearchSummaryPoint handler type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub SearchSummaryPointCompletedEventHandler(ByVal sender As Object, ByVal e As SearchSummaryPointCompletedEventArgs)

''' <summary>
''' UpdateSoftwareVersion results: the flag at 0 and strResultText at 1.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class UpdateSoftwareVersionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Two slots: the flag and the message.
    ''' </summary>
    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' With no data slot, Result and strResultText are the whole outcome of
            ' UpdateSoftwareVersion.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property

    Public ReadOnly Property strResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' The message is at slot 1.
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

''' <summary>
''' UpdateSoftwareVersion handler type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub UpdateSoftwareVersionCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateSoftwareVersionCompletedEventArgs)

''' <summary>
''' WriteErrorLogFile exposes only slot 0, the success flag. Like the others, reading it after a
''' failed or cancelled call throws.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class WriteErrorLogFileCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Only index 0 is read, so a one-element array is enough for this class.
    ''' </summary>
    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' Example: results {Nothing} reads as False, so this property alone cannot tell a log
            ' write that reported nothing from one that reported failure.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' WriteErrorLogFile handler type. Its e carries only Result beyond the base Error, Cancelled and
''' UserState.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub WriteErrorLogFileCompletedEventHandler(ByVal sender As Object, ByVal e As WriteErrorLogFileCompletedEventArgs)
