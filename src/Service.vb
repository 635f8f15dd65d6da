' Acts as a SOAP client for a remote service whose operations all use the XML namespace
' pRoMiSeSystem, and exposes each operation as a blocking function plus two event-based
' asynchronous overloads. A blocking call packs its arguments, in declaration order, into an
' object array for the inherited Invoke. It then unpacks the response array: slot 0 is the Boolean
' result, and later slots refill the ByRef arguments in the order they are declared. An
' asynchronous call lazily creates a per-operation callback and starts InvokeAsync; when the
' response arrives, that callback wraps the raw result in an operation-specific EventArgs and
' raises the matching Completed event. The endpoint comes from application settings, and a private
' flag records whether default credentials were chosen explicitly, so that a later change of Url
' can switch off credentials that were turned on automatically for a localhost address.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

''' <summary>
''' WebServiceBinding ties the class to the ServiceSoap binding in the pRoMiSeSystem namespace.
''' DebuggerStepThrough makes step-into pass over these members, and DesignerCategory("code") makes
''' the designer open the class as plain code rather than as a component surface.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="pRoMiSeSystem")>  _
Public Class Service
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    ''' <summary>
    ''' Holds one completion callback per operation, each left as Nothing until the first
    ''' asynchronous call of that operation. After that, every later call on the same instance
    ''' reuses the stored delegate, which points at the matching private On…OperationCompleted
    ''' method.
    ''' </summary>
    Private ExportDataSetToBranchOperationCompleted As System.Threading.SendOrPostCallback

    Private AutoUpdateDataSetToHQOperationCompleted As System.Threading.SendOrPostCallback

    Private ImportRewardPointSummaryAtHQOperationCompleted As System.Threading.SendOrPostCallback

    Private ImportSummarySaleByDateToHQOperationCompleted As System.Threading.SendOrPostCallback

    Private SearchMemberForCheckReNewMemberOperationCompleted As System.Threading.SendOrPostCallback

    Private SearchMemberOperationCompleted As System.Threading.SendOrPostCallback

    Private GetMemberOperationCompleted As System.Threading.SendOrPostCallback

    Private GetMemberAndDataOperationCompleted As System.Threading.SendOrPostCallback

    Private GetNotActivateMemberOperationCompleted As System.Threading.SendOrPostCallback

    Private RetrieveMemberDataSetFromMemberIDOperationCompleted As System.Threading.SendOrPostCallback

    Private AddUpdateMembersAtHQOperationCompleted As System.Threading.SendOrPostCallback

    Private SearchSummaryPointOperationCompleted As System.Threading.SendOrPostCallback

    Private Prepaid_PrepaidCardInfoOperationCompleted As System.Threading.SendOrPostCallback

    Private Prepaid_PrepaidCardInfoFromCardNoOperationCompleted As System.Threading.SendOrPostCallback

    Private Prepaid_GetPrepaidListFromMemberOperationCompleted As System.Threading.SendOrPostCallback

    Private Prepaid_SearchPrepaidListFromCardNoOperationCompleted As System.Threading.SendOrPostCallback

    Private Prepaid_GetPrepaidDataOperationCompleted As System.Threading.SendOrPostCallback

    Private Prepaid_GetPrepaidDataFromCardIDOperationCompleted As System.Threading.SendOrPostCallback

    Private PromotionPackage_GetPromotionPackageFromMemberIDOperationCompleted As System.Threading.SendOrPostCallback

    Private PromotionPackage_GetPromotionPackageFromPackageIDOperationCompleted As System.Threading.SendOrPostCallback

    Private UpdateSoftwareVersionOperationCompleted As System.Threading.SendOrPostCallback

    Private GetSoftwareVersionOperationCompleted As System.Threading.SendOrPostCallback

    Private ContentLastUpdateOperationCompleted As System.Threading.SendOrPostCallback

    Private ContentSectionOperationCompleted As System.Threading.SendOrPostCallback

    Private Member_UpdatePackageOperationCompleted As System.Threading.SendOrPostCallback

    Private Payment_PaybyvoucherOperationCompleted As System.Threading.SendOrPostCallback

    Private WriteErrorLogFileOperationCompleted As System.Threading.SendOrPostCallback

    Private ClearRegisterMobileDeviceOperationCompleted As System.Threading.SendOrPostCallback

    Private ImportEVoucherSyncLogDataSetToHQOperationCompleted As System.Threading.SendOrPostCallback

    Private ImportSaleTransactionCRMOperationCompleted As System.Threading.SendOrPostCallback

    Private ActivateMemberOperationCompleted As System.Threading.SendOrPostCallback

    Private ImportDataCRMToHQOperationCompleted As System.Threading.SendOrPostCallback

    ''' <summary>
    ''' Records whether UseDefaultCredentials counts as the caller's own choice. It is false only
    ''' after the constructor turns credentials on by itself for a localhost endpoint. While it
    ''' stays false, the Url setter may turn credentials off again when the address moves off
    ''' localhost.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean

    '''<remarks/>
    Public Sub New()
        MyBase.New()
        ' Assigning through Me.Url runs the shadowing setter below rather than the base property.
        ' With no earlier local address, the setter's credential check does nothing and simply
        ' stores the configured value.
        Me.Url = Global.ClspRoMiSeForWeb.WSV6.My.MySettings.Default.ClspRoMiSeForWeb_WSV6_Service
        ' A host named localhost on port 1024 or above sends the process's default credentials
        ' automatically. A remote host or a low port leaves credentials untouched.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            ' Order matters here. The shadowed UseDefaultCredentials setter called just above has
            ' already marked the choice explicit, so the flag must be cleared afterwards to record
            ' that the constructor, not the caller, made it.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' A non-local starting endpoint is treated as explicit. Because nothing else ever
            ' clears the flag, later Url changes on this instance never alter
            ' UseDefaultCredentials.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub

    ''' <summary>
    ''' Shadows the base Url so that each new address can be checked against the old one before it
    ''' is stored.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' All three tests must hold. The old address was local, credentials were set
            ' automatically, and the new address is not local. For example, moving from localhost
            ' on port 8080 to another host turns credentials off. Moving between two localhost
            ' ports, or any move after the caller has set UseDefaultCredentials, leaves them as
            ' they are.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes the base property directly so the flag stays false; the shadowed setter
                ' would mark the choice explicit. Nothing turns credentials back on, so a later
                ' return to localhost keeps them off.
                MyBase.UseDefaultCredentials = false
            End If
            ' The address is stored only after the check, because the check reads the previous
            ' value from MyBase.Url.
            MyBase.Url = value
        End Set
    End Property

    ''' <summary>
    ''' Shadows the base property so that any assignment by a caller can be recorded as deliberate.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' Even assigning False pins the choice. From then on the Url setter no longer changes
            ' credentials for this instance.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property

    '''<remarks/>
    Public Event ExportDataSetToBranchCompleted As ExportDataSetToBranchCompletedEventHandler

    '''<remarks/>
    Public Event AutoUpdateDataSetToHQCompleted As AutoUpdateDataSetToHQCompletedEventHandler

    '''<remarks/>
    Public Event ImportRewardPointSummaryAtHQCompleted As ImportRewardPointSummaryAtHQCompletedEventHandler

    '''<remarks/>
    Public Event ImportSummarySaleByDateToHQCompleted As ImportSummarySaleByDateToHQCompletedEventHandler

    '''<remarks/>
    Public Event SearchMemberForCheckReNewMemberCompleted As SearchMemberForCheckReNewMemberCompletedEventHandler

    '''<remarks/>
    Public Event SearchMemberCompleted As SearchMemberCompletedEventHandler

    '''<remarks/>
    Public Event GetMemberCompleted As GetMemberCompletedEventHandler

    '''<remarks/>
    Public Event GetMemberAndDataCompleted As GetMemberAndDataCompletedEventHandler

    '''<remarks/>
    Public Event GetNotActivateMemberCompleted As GetNotActivateMemberCompletedEventHandler

    '''<remarks/>
    Public Event RetrieveMemberDataSetFromMemberIDCompleted As RetrieveMemberDataSetFromMemberIDCompletedEventHandler

    '''<remarks/>
    Public Event AddUpdateMembersAtHQCompleted As AddUpdateMembersAtHQCompletedEventHandler

    '''<remarks/>
    Public Event SearchSummaryPointCompleted As SearchSummaryPointCompletedEventHandler

    '''<remarks/>
    Public Event Prepaid_PrepaidCardInfoCompleted As Prepaid_PrepaidCardInfoCompletedEventHandler

    '''<remarks/>
    Public Event Prepaid_PrepaidCardInfoFromCardNoCompleted As Prepaid_PrepaidCardInfoFromCardNoCompletedEventHandler

    '''<remarks/>
    Public Event Prepaid_GetPrepaidListFromMemberCompleted As Prepaid_GetPrepaidListFromMemberCompletedEventHandler

    '''<remarks/>
    Public Event Prepaid_SearchPrepaidListFromCardNoCompleted As Prepaid_SearchPrepaidListFromCardNoCompletedEventHandler

    '''<remarks/>
    Public Event Prepaid_GetPrepaidDataCompleted As Prepaid_GetPrepaidDataCompletedEventHandler

    '''<remarks/>
    Public Event Prepaid_GetPrepaidDataFromCardIDCompleted As Prepaid_GetPrepaidDataFromCardIDCompletedEventHandler

    '''<remarks/>
    Public Event PromotionPackage_GetPromotionPackageFromMemberIDCompleted As PromotionPackage_GetPromotionPackageFromMemberIDCompletedEventHandler

    '''<remarks/>
    Public Event PromotionPackage_GetPromotionPackageFromPackageIDCompleted As PromotionPackage_GetPromotionPackageFromPackageIDCompletedEventHandler

    '''<remarks/>
    Public Event UpdateSoftwareVersionCompleted As UpdateSoftwareVersionCompletedEventHandler

    '''<remarks/>
    Public Event GetSoftwareVersionCompleted As GetSoftwareVersionCompletedEventHandler

    '''<remarks/>
    Public Event ContentLastUpdateCompleted As ContentLastUpdateCompletedEventHandler

    '''<remarks/>
    Public Event ContentSectionCompleted As ContentSectionCompletedEventHandler

    '''<remarks/>
    Public Event Member_UpdatePackageCompleted As Member_UpdatePackageCompletedEventHandler

    '''<remarks/>
    Public Event Payment_PaybyvoucherCompleted As Payment_PaybyvoucherCompletedEventHandler

    '''<remarks/>
    Public Event WriteErrorLogFileCompleted As WriteErrorLogFileCompletedEventHandler

    '''<remarks/>
    Public Event ClearRegisterMobileDeviceCompleted As ClearRegisterMobileDeviceCompletedEventHandler

    '''<remarks/>
    Public Event ImportEVoucherSyncLogDataSetToHQCompleted As ImportEVoucherSyncLogDataSetToHQCompletedEventHandler

    '''<remarks/>
    Public Event ImportSaleTransactionCRMCompleted As ImportSaleTransactionCRMCompletedEventHandler

    '''<remarks/>
    Public Event ActivateMemberCompleted As ActivateMemberCompletedEventHandler

    '''<remarks/>
    Public Event ImportDataCRMToHQCompleted As ImportDataCRMToHQCompletedEventHandler

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/ExportDataSetToBranch", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ExportDataSetToBranch(<System.Xml.Serialization.XmlArrayItemAttribute("DataSet")> ByRef dsResultList() As System.Data.DataSet, ByVal RegionID As Integer, ByRef xResultText As String) As Boolean
        ' Sends dsResultList, RegionID and xResultText as the three request parts, in that order.
        ' The response array holds the Boolean at 0, the DataSet array at 1 and the result text at
        ' 2. A SOAP fault or transport failure is thrown by Invoke before any assignment below, so
        ' the caller's ByRef variables keep their old values on failure.
        Dim results() As Object = Me.Invoke("ExportDataSetToBranch", New Object() {dsResultList, RegionID, xResultText})
        ' Reassigns the caller's variable from slot 1, replacing the reference that was passed in
        ' rather than filling it.
        dsResultList = CType(results(1),System.Data.DataSet())
        xResultText = CType(results(2),String)
        ' The Boolean comes back separately from the ByRef values. A caller can therefore get
        ' False together with a filled result text.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub ExportDataSetToBranchAsync(ByVal dsResultList() As System.Data.DataSet, ByVal RegionID As Integer, ByVal xResultText As String)
        ' Uses Nothing as the token. Completions of several such calls cannot then be told apart
        ' by UserState, and CancelAsync has no token of their own to target.
        Me.ExportDataSetToBranchAsync(dsResultList, RegionID, xResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub ExportDataSetToBranchAsync(ByVal dsResultList() As System.Data.DataSet, ByVal RegionID As Integer, ByVal xResultText As String, ByVal userState As Object)
        ' Creates the delegate on first use only. Concurrent calls share it and are told apart
        ' only by the userState each one passed.
        If (Me.ExportDataSetToBranchOperationCompleted Is Nothing) Then
            Me.ExportDataSetToBranchOperationCompleted = AddressOf Me.OnExportDataSetToBranchOperationCompleted
        End If
        ' Returns at once. The caller's variables are not updated, because these parameters are
        ' ByVal here; the response values arrive only through ExportDataSetToBranchCompleted.
        Me.InvokeAsync("ExportDataSetToBranch", New Object() {dsResultList, RegionID, xResultText}, Me.ExportDataSetToBranchOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Runs when the asynchronous call ends, including on failure or cancellation. InvokeAsync
    ''' posts it through the synchronization context that was current when the call started, so
    ''' handlers may run on the starting UI thread.
    ''' </summary>
    Private Sub OnExportDataSetToBranchOperationCompleted(ByVal arg As Object)
        ' ExportDataSetToBranchCompletedEvent is the event's hidden backing delegate. It is
        ' Nothing while no handler is attached, and in that case the result and any error are
        ' silently dropped.
        If (Not (Me.ExportDataSetToBranchCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results keeps the same slot layout as the blocking call: the Boolean first, then the
            ' DataSet array and the text. Error, Cancelled and UserState are passed through
            ' unchanged.
            RaiseEvent ExportDataSetToBranchCompleted(Me, New ExportDataSetToBranchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/AutoUpdateDataSetToHQ", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AutoUpdateDataSetToHQ(ByRef dsResult As System.Data.DataSet, ByVal xResultText As String) As Boolean
        ' Two request parts are sent, but only dsResult is ByRef. The code reads the Boolean at 0
        ' and the DataSet at 1, and no text is read back into xResultText.
        Dim results() As Object = Me.Invoke("AutoUpdateDataSetToHQ", New Object() {dsResult, xResultText})
        ' Replaces the caller's DataSet variable with the one deserialized from slot 1.
        dsResult = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub AutoUpdateDataSetToHQAsync(ByVal dsResult As System.Data.DataSet, ByVal xResultText As String)
        ' Forwards with a Nothing token; the three-argument form below does the work.
        Me.AutoUpdateDataSetToHQAsync(dsResult, xResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub AutoUpdateDataSetToHQAsync(ByVal dsResult As System.Data.DataSet, ByVal xResultText As String, ByVal userState As Object)
        ' The callback is built on the first asynchronous call of this operation and kept for the
        ' instance's lifetime.
        If (Me.AutoUpdateDataSetToHQOperationCompleted Is Nothing) Then
            Me.AutoUpdateDataSetToHQOperationCompleted = AddressOf Me.OnAutoUpdateDataSetToHQOperationCompleted
        End If
        ' Sends the same two parts as the blocking call. The returned DataSet reaches the handler
        ' only, never the variable passed in.
        Me.InvokeAsync("AutoUpdateDataSetToHQ", New Object() {dsResult, xResultText}, Me.AutoUpdateDataSetToHQOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Converts the completion argument for AutoUpdateDataSetToHQCompleted. With no subscriber,
    ''' nothing is raised.
    ''' </summary>
    Private Sub OnAutoUpdateDataSetToHQOperationCompleted(ByVal arg As Object)
        If (Not (Me.AutoUpdateDataSetToHQCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The raw Results array is handed on so the event arguments can expose slot 1
            ' alongside the Boolean.
            RaiseEvent AutoUpdateDataSetToHQCompleted(Me, New AutoUpdateDataSetToHQCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/ImportRewardPointSummaryAtHQ", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ImportRewardPointSummaryAtHQ(ByRef dsData As System.Data.DataSet, ByRef xResultText As String) As Boolean
        ' Both dsData and xResultText are ByRef. Each is sent with its current value and then
        ' replaced: slot 1 with a DataSet, slot 2 with text.
        Dim results() As Object = Me.Invoke("ImportRewardPointSummaryAtHQ", New Object() {dsData, xResultText})
        dsData = CType(results(1),System.Data.DataSet)
        xResultText = CType(results(2),String)
        ' Slot 0 is cast last, after the caller's variables have already been overwritten.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub ImportRewardPointSummaryAtHQAsync(ByVal dsData As System.Data.DataSet, ByVal xResultText As String)
        ' Short form with no token, for callers that never cancel or correlate calls.
        Me.ImportRewardPointSummaryAtHQAsync(dsData, xResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub ImportRewardPointSummaryAtHQAsync(ByVal dsData As System.Data.DataSet, ByVal xResultText As String, ByVal userState As Object)
        ' Lazily initialised callback field, shared by all concurrent ImportRewardPointSummaryAtHQ
        ' calls on this instance.
        If (Me.ImportRewardPointSummaryAtHQOperationCompleted Is Nothing) Then
            Me.ImportRewardPointSummaryAtHQOperationCompleted = AddressOf Me.OnImportRewardPointSummaryAtHQOperationCompleted
        End If
        ' The current dsData and xResultText are serialised now. Changing them after this call has
        ' no effect on the request.
        Me.InvokeAsync("ImportRewardPointSummaryAtHQ", New Object() {dsData, xResultText}, Me.ImportRewardPointSummaryAtHQOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Delivers the completion for ImportRewardPointSummaryAtHQ. An error from the call is carried
    ''' in invokeArgs.Error rather than thrown.
    ''' </summary>
    Private Sub OnImportRewardPointSummaryAtHQOperationCompleted(ByVal arg As Object)
        ' No attached handler means no event is raised, and an exception reported through Error
        ' goes unseen.
        If (Not (Me.ImportRewardPointSummaryAtHQCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ImportRewardPointSummaryAtHQCompleted(Me, New ImportRewardPointSummaryAtHQCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/ImportSummarySaleByDateToHQ", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ImportSummarySaleByDateToHQ(ByRef dsData As System.Data.DataSet, ByRef xResultText As String) As Boolean
        ' Same shape as the reward-point import: dsData and xResultText go out and come back in
        ' slots 1 and 2.
        Dim results() As Object = Me.Invoke("ImportSummarySaleByDateToHQ", New Object() {dsData, xResultText})
        dsData = CType(results(1),System.Data.DataSet)
        xResultText = CType(results(2),String)
        ' Returns the server's Boolean from slot 0. The cast can fail only if the response slot
        ' holds something other than a Boolean.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub ImportSummarySaleByDateToHQAsync(ByVal dsData As System.Data.DataSet, ByVal xResultText As String)
        ' Forwards with Nothing as userState.
        Me.ImportSummarySaleByDateToHQAsync(dsData, xResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub ImportSummarySaleByDateToHQAsync(ByVal dsData As System.Data.DataSet, ByVal xResultText As String, ByVal userState As Object)
        ' Builds the callback once; without it InvokeAsync would have no method to report
        ' completion to.
        If (Me.ImportSummarySaleByDateToHQOperationCompleted Is Nothing) Then
            Me.ImportSummarySaleByDateToHQOperationCompleted = AddressOf Me.OnImportSummarySaleByDateToHQOperationCompleted
        End If
        ' Starts the request in the background and returns immediately.
        Me.InvokeAsync("ImportSummarySaleByDateToHQ", New Object() {dsData, xResultText}, Me.ImportSummarySaleByDateToHQOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Wraps the outcome for ImportSummarySaleByDateToHQCompleted handlers.
    ''' </summary>
    Private Sub OnImportSummarySaleByDateToHQOperationCompleted(ByVal arg As Object)
        If (Not (Me.ImportSummarySaleByDateToHQCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ImportSummarySaleByDateToHQCompleted(Me, New ImportSummarySaleByDateToHQCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/SearchMemberForCheckReNewMember", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SearchMemberForCheckReNewMember(ByVal searchBy As SearchMemberBy, ByVal paramSearch As String, ByRef memberData() As Member_Data, ByRef dsMemberData As System.Data.DataSet, ByRef strResultText As String) As Boolean
        ' Five request parts go out: searchBy, paramSearch, the current memberData array,
        ' dsMemberData and strResultText. The response fills slot 1 with a Member_Data array, slot
        ' 2 with a DataSet and slot 3 with text.
        Dim results() As Object = Me.Invoke("SearchMemberForCheckReNewMember", New Object() {searchBy, paramSearch, memberData, dsMemberData, strResultText})
        ' The member array is reassigned as a whole. The array passed in is not appended to.
        memberData = CType(results(1),Member_Data())
        dsMemberData = CType(results(2),System.Data.DataSet)
        strResultText = CType(results(3),String)
        ' Parameters and slot layout match SearchMember; only the action name differs, and that
        ' name is what selects the server operation.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub SearchMemberForCheckReNewMemberAsync(ByVal searchBy As SearchMemberBy, ByVal paramSearch As String, ByVal memberData() As Member_Data, ByVal dsMemberData As System.Data.DataSet, ByVal strResultText As String)
        ' Forwards all five values plus a Nothing token.
        Me.SearchMemberForCheckReNewMemberAsync(searchBy, paramSearch, memberData, dsMemberData, strResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub SearchMemberForCheckReNewMemberAsync(ByVal searchBy As SearchMemberBy, ByVal paramSearch As String, ByVal memberData() As Member_Data, ByVal dsMemberData As System.Data.DataSet, ByVal strResultText As String, ByVal userState As Object)
        ' Creates the shared callback for SearchMemberForCheckReNewMember the first time it is
        ' needed.
        If (Me.SearchMemberForCheckReNewMemberOperationCompleted Is Nothing) Then
            Me.SearchMemberForCheckReNewMemberOperationCompleted = AddressOf Me.OnSearchMemberForCheckReNewMemberOperationCompleted
        End If
        ' The ByRef-style values are sent as given, even though the async signature takes them
        ' ByVal.
        Me.InvokeAsync("SearchMemberForCheckReNewMember", New Object() {searchBy, paramSearch, memberData, dsMemberData, strResultText}, Me.SearchMemberForCheckReNewMemberOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises SearchMemberForCheckReNewMemberCompleted with the four-slot Results array.
    ''' </summary>
    Private Sub OnSearchMemberForCheckReNewMemberOperationCompleted(ByVal arg As Object)
        If (Not (Me.SearchMemberForCheckReNewMemberCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SearchMemberForCheckReNewMemberCompleted(Me, New SearchMemberForCheckReNewMemberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/SearchMember", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SearchMember(ByVal searchBy As SearchMemberBy, ByVal paramSearch As String, ByRef memberData() As Member_Data, ByRef dsMemberData As System.Data.DataSet, ByRef strResultText As String) As Boolean
        ' Sends searchBy as the SearchMemberBy value and paramSearch as text, plus the three
        ' output values. Slots 1 to 3 return the Member_Data array, the DataSet and the message.
        Dim results() As Object = Me.Invoke("SearchMember", New Object() {searchBy, paramSearch, memberData, dsMemberData, strResultText})
        memberData = CType(results(1),Member_Data())
        ' The DataSet in slot 2 replaces whatever dsMemberData held before the call.
        dsMemberData = CType(results(2),System.Data.DataSet)
        strResultText = CType(results(3),String)
        ' Read last. A fault thrown by Invoke prevents all of these assignments.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub SearchMemberAsync(ByVal searchBy As SearchMemberBy, ByVal paramSearch As String, ByVal memberData() As Member_Data, ByVal dsMemberData As System.Data.DataSet, ByVal strResultText As String)
        ' Uses no token; pass one through the longer overload to cancel this call selectively.
        Me.SearchMemberAsync(searchBy, paramSearch, memberData, dsMemberData, strResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub SearchMemberAsync(ByVal searchBy As SearchMemberBy, ByVal paramSearch As String, ByVal memberData() As Member_Data, ByVal dsMemberData As System.Data.DataSet, ByVal strResultText As String, ByVal userState As Object)
        ' The delegate is stored per instance, so subscribing to SearchMemberCompleted once covers
        ' every later call.
        If (Me.SearchMemberOperationCompleted Is Nothing) Then
            Me.SearchMemberOperationCompleted = AddressOf Me.OnSearchMemberOperationCompleted
        End If
        ' Hands the same five parts to InvokeAsync; results reach only the Completed event.
        Me.InvokeAsync("SearchMember", New Object() {searchBy, paramSearch, memberData, dsMemberData, strResultText}, Me.SearchMemberOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Bridges the untyped completion argument to the typed SearchMemberCompleted event.
    ''' </summary>
    Private Sub OnSearchMemberOperationCompleted(ByVal arg As Object)
        If (Not (Me.SearchMemberCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SearchMemberCompleted(Me, New SearchMemberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/GetMember", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetMember(ByVal searchBy As Integer, ByVal memberCode As String, ByVal memberMobile As String, ByRef memberData As Member_Data, ByRef dsMemberData As System.Data.DataSet, ByRef strResultText As String) As Boolean
        ' Unlike SearchMember, searchBy is a plain Integer here, and a single Member_Data comes
        ' back in slot 1 rather than an array. The code and mobile are both sent, whatever
        ' searchBy selects.
        Dim results() As Object = Me.Invoke("GetMember", New Object() {searchBy, memberCode, memberMobile, memberData, dsMemberData, strResultText})
        ' Slot 1 is cast to one Member_Data, and a Nothing value there leaves memberData as
        ' Nothing.
        memberData = CType(results(1),Member_Data)
        dsMemberData = CType(results(2),System.Data.DataSet)
        strResultText = CType(results(3),String)
        ' The result text in slot 3 and the Boolean in slot 0 are independent values returned by
        ' the server.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub GetMemberAsync(ByVal searchBy As Integer, ByVal memberCode As String, ByVal memberMobile As String, ByVal memberData As Member_Data, ByVal dsMemberData As System.Data.DataSet, ByVal strResultText As String)
        ' Forwards the six values with no userState.
        Me.GetMemberAsync(searchBy, memberCode, memberMobile, memberData, dsMemberData, strResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetMemberAsync(ByVal searchBy As Integer, ByVal memberCode As String, ByVal memberMobile As String, ByVal memberData As Member_Data, ByVal dsMemberData As System.Data.DataSet, ByVal strResultText As String, ByVal userState As Object)
        ' Lazily creates the GetMember callback the first time any caller starts one
        ' asynchronously.
        If (Me.GetMemberOperationCompleted Is Nothing) Then
            Me.GetMemberOperationCompleted = AddressOf Me.OnGetMemberOperationCompleted
        End If
        ' Sends the six parts; memberData and dsMemberData travel in the request even though they
        ' are output values in the blocking form.
        Me.InvokeAsync("GetMember", New Object() {searchBy, memberCode, memberMobile, memberData, dsMemberData, strResultText}, Me.GetMemberOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Delivers GetMember results through GetMemberCompleted when a handler is attached.
    ''' </summary>
    Private Sub OnGetMemberOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetMemberCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetMemberCompleted(Me, New GetMemberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/GetMemberAndData", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetMemberAndData(ByVal searchBy As Integer, ByVal memberCode As String, ByVal memberMobile As String, ByVal isIncludeUDD As Boolean, ByVal isIncludeHistoryChangeMember As Boolean, ByVal fromShopID As Integer, ByRef memberData As Member_Data, ByRef dsMemberData As System.Data.DataSet, ByRef strResultText As String) As Boolean
        ' Nine request parts. The two Boolean include flags and fromShopID are only sent, while
        ' memberData, dsMemberData and strResultText come back in slots 1, 2 and 3.
        Dim results() As Object = Me.Invoke("GetMemberAndData", New Object() {searchBy, memberCode, memberMobile, isIncludeUDD, isIncludeHistoryChangeMember, fromShopID, memberData, dsMemberData, strResultText})
        memberData = CType(results(1),Member_Data)
        ' Only three values are read back. The flags and shop ID are ByVal and remain as the
        ' caller set them.
        dsMemberData = CType(results(2),System.Data.DataSet)
        strResultText = CType(results(3),String)
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub GetMemberAndDataAsync(ByVal searchBy As Integer, ByVal memberCode As String, ByVal memberMobile As String, ByVal isIncludeUDD As Boolean, ByVal isIncludeHistoryChangeMember As Boolean, ByVal fromShopID As Integer, ByVal memberData As Member_Data, ByVal dsMemberData As System.Data.DataSet, ByVal strResultText As String)
        ' Passes every argument through unchanged, with a Nothing token.
        Me.GetMemberAndDataAsync(searchBy, memberCode, memberMobile, isIncludeUDD, isIncludeHistoryChangeMember, fromShopID, memberData, dsMemberData, strResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetMemberAndDataAsync(ByVal searchBy As Integer, ByVal memberCode As String, ByVal memberMobile As String, ByVal isIncludeUDD As Boolean, ByVal isIncludeHistoryChangeMember As Boolean, ByVal fromShopID As Integer, ByVal memberData As Member_Data, ByVal dsMemberData As System.Data.DataSet, ByVal strResultText As String, ByVal userState As Object)
        ' The callback is created once per instance and shared across overlapping GetMemberAndData
        ' calls.
        If (Me.GetMemberAndDataOperationCompleted Is Nothing) Then
            Me.GetMemberAndDataOperationCompleted = AddressOf Me.OnGetMemberAndDataOperationCompleted
        End If
        ' Argument order must match the blocking call, because the service binds request parts by
        ' this order and name.
        Me.InvokeAsync("GetMemberAndData", New Object() {searchBy, memberCode, memberMobile, isIncludeUDD, isIncludeHistoryChangeMember, fromShopID, memberData, dsMemberData, strResultText}, Me.GetMemberAndDataOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises GetMemberAndDataCompleted with the raw results and any error or cancellation.
    ''' </summary>
    Private Sub OnGetMemberAndDataOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetMemberAndDataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetMemberAndDataCompleted(Me, New GetMemberAndDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/GetNotActivateMember", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetNotActivateMember(ByVal searchBy As Integer, ByVal memberCode As String, ByVal memberMobile As String, ByVal saleDate As String, ByVal isIncludeUDD As Boolean, ByVal isIncludeHistoryChangeMember As Boolean, ByVal fromShopID As Integer, ByRef memberData As Member_Data, ByRef dsMemberData As System.Data.DataSet, ByRef strResultText As String) As Boolean
        ' Adds saleDate, sent as a string rather than a Date, to the GetMemberAndData inputs,
        ' giving ten request parts. The same three outputs return in slots 1 to 3.
        Dim results() As Object = Me.Invoke("GetNotActivateMember", New Object() {searchBy, memberCode, memberMobile, saleDate, isIncludeUDD, isIncludeHistoryChangeMember, fromShopID, memberData, dsMemberData, strResultText})
        memberData = CType(results(1),Member_Data)
        dsMemberData = CType(results(2),System.Data.DataSet)
        strResultText = CType(results(3),String)
        ' Returns slot 0 after the member, DataSet and text have been reassigned.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub GetNotActivateMemberAsync(ByVal searchBy As Integer, ByVal memberCode As String, ByVal memberMobile As String, ByVal saleDate As String, ByVal isIncludeUDD As Boolean, ByVal isIncludeHistoryChangeMember As Boolean, ByVal fromShopID As Integer, ByVal memberData As Member_Data, ByVal dsMemberData As System.Data.DataSet, ByVal strResultText As String)
        ' Forwards the ten values without a token.
        Me.GetNotActivateMemberAsync(searchBy, memberCode, memberMobile, saleDate, isIncludeUDD, isIncludeHistoryChangeMember, fromShopID, memberData, dsMemberData, strResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetNotActivateMemberAsync(ByVal searchBy As Integer, ByVal memberCode As String, ByVal memberMobile As String, ByVal saleDate As String, ByVal isIncludeUDD As Boolean, ByVal isIncludeHistoryChangeMember As Boolean, ByVal fromShopID As Integer, ByVal memberData As Member_Data, ByVal dsMemberData As System.Data.DataSet, ByVal strResultText As String, ByVal userState As Object)
        ' Creates the GetNotActivateMember callback on demand.
        If (Me.GetNotActivateMemberOperationCompleted Is Nothing) Then
            Me.GetNotActivateMemberOperationCompleted = AddressOf Me.OnGetNotActivateMemberOperationCompleted
        End If
        ' saleDate is passed on as given; no format is checked or applied before sending.
        Me.InvokeAsync("GetNotActivateMember", New Object() {searchBy, memberCode, memberMobile, saleDate, isIncludeUDD, isIncludeHistoryChangeMember, fromShopID, memberData, dsMemberData, strResultText}, Me.GetNotActivateMemberOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Converts the completion for GetNotActivateMemberCompleted subscribers.
    ''' </summary>
    Private Sub OnGetNotActivateMemberOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetNotActivateMemberCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetNotActivateMemberCompleted(Me, New GetNotActivateMemberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/RetrieveMemberDataSetFromMemberID", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveMemberDataSetFromMemberID(ByVal memberID As Integer, ByVal isIncludeUDD As Boolean, ByVal isIncludeHistoryChangeMember As Boolean, ByVal fromShopID As Integer, ByRef dsMemberData As System.Data.DataSet, ByRef strResultText As String) As Boolean
        ' Looks up by numeric memberID with the same include flags and shop ID. Only the DataSet
        ' (slot 1) and the text (slot 2) come back; no Member_Data object is returned.
        Dim results() As Object = Me.Invoke("RetrieveMemberDataSetFromMemberID", New Object() {memberID, isIncludeUDD, isIncludeHistoryChangeMember, fromShopID, dsMemberData, strResultText})
        dsMemberData = CType(results(1),System.Data.DataSet)
        ' Text in slot 2 replaces strResultText even when the Boolean reports success.
        strResultText = CType(results(2),String)
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub RetrieveMemberDataSetFromMemberIDAsync(ByVal memberID As Integer, ByVal isIncludeUDD As Boolean, ByVal isIncludeHistoryChangeMember As Boolean, ByVal fromShopID As Integer, ByVal dsMemberData As System.Data.DataSet, ByVal strResultText As String)
        ' Forwards with Nothing as userState.
        Me.RetrieveMemberDataSetFromMemberIDAsync(memberID, isIncludeUDD, isIncludeHistoryChangeMember, fromShopID, dsMemberData, strResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub RetrieveMemberDataSetFromMemberIDAsync(ByVal memberID As Integer, ByVal isIncludeUDD As Boolean, ByVal isIncludeHistoryChangeMember As Boolean, ByVal fromShopID As Integer, ByVal dsMemberData As System.Data.DataSet, ByVal strResultText As String, ByVal userState As Object)
        ' The delegate field is shared by all RetrieveMemberDataSetFromMemberID calls on this
        ' instance.
        If (Me.RetrieveMemberDataSetFromMemberIDOperationCompleted Is Nothing) Then
            Me.RetrieveMemberDataSetFromMemberIDOperationCompleted = AddressOf Me.OnRetrieveMemberDataSetFromMemberIDOperationCompleted
        End If
        ' Starts the call; dsMemberData and strResultText are sent but not written back to the
        ' caller.
        Me.InvokeAsync("RetrieveMemberDataSetFromMemberID", New Object() {memberID, isIncludeUDD, isIncludeHistoryChangeMember, fromShopID, dsMemberData, strResultText}, Me.RetrieveMemberDataSetFromMemberIDOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises RetrieveMemberDataSetFromMemberIDCompleted with the three-slot result.
    ''' </summary>
    Private Sub OnRetrieveMemberDataSetFromMemberIDOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveMemberDataSetFromMemberIDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveMemberDataSetFromMemberIDCompleted(Me, New RetrieveMemberDataSetFromMemberIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/AddUpdateMembersAtHQ", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AddUpdateMembersAtHQ(ByVal fromShopID As Integer, ByVal destinationShopID As Integer, ByVal dsData As System.Data.DataSet, ByRef xResultText As String) As Boolean
        ' dsData is ByVal, so it is only uploaded, and slot 1 is therefore the result text rather
        ' than a DataSet. Both shop IDs are sent ahead of the data.
        Dim results() As Object = Me.Invoke("AddUpdateMembersAtHQ", New Object() {fromShopID, destinationShopID, dsData, xResultText})
        xResultText = CType(results(1),String)
        ' The Boolean is the only success signal; the uploaded DataSet is never returned.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub AddUpdateMembersAtHQAsync(ByVal fromShopID As Integer, ByVal destinationShopID As Integer, ByVal dsData As System.Data.DataSet, ByVal xResultText As String)
        ' Short form without a token.
        Me.AddUpdateMembersAtHQAsync(fromShopID, destinationShopID, dsData, xResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub AddUpdateMembersAtHQAsync(ByVal fromShopID As Integer, ByVal destinationShopID As Integer, ByVal dsData As System.Data.DataSet, ByVal xResultText As String, ByVal userState As Object)
        ' Initialises the AddUpdateMembersAtHQ callback the first time it is needed.
        If (Me.AddUpdateMembersAtHQOperationCompleted Is Nothing) Then
            Me.AddUpdateMembersAtHQOperationCompleted = AddressOf Me.OnAddUpdateMembersAtHQOperationCompleted
        End If
        ' Sends the shop IDs, the DataSet and the current text; the handler receives the returned
        ' text.
        Me.InvokeAsync("AddUpdateMembersAtHQ", New Object() {fromShopID, destinationShopID, dsData, xResultText}, Me.AddUpdateMembersAtHQOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Forwards the outcome to AddUpdateMembersAtHQCompleted.
    ''' </summary>
    Private Sub OnAddUpdateMembersAtHQOperationCompleted(ByVal arg As Object)
        If (Not (Me.AddUpdateMembersAtHQCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AddUpdateMembersAtHQCompleted(Me, New AddUpdateMembersAtHQCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/SearchSummaryPoint", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SearchSummaryPoint(ByVal memberID As Integer, ByRef memberData As SummaryPoint_Data, ByRef strResultText As String) As Boolean
        ' Sends memberID together with the current memberData and text. Slot 1 returns a
        ' SummaryPoint_Data and slot 2 the message.
        Dim results() As Object = Me.Invoke("SearchSummaryPoint", New Object() {memberID, memberData, strResultText})
        memberData = CType(results(1),SummaryPoint_Data)
        strResultText = CType(results(2),String)
        ' A missing summary shows up as whatever the server puts in slot 1, possibly Nothing, with
        ' the Boolean in slot 0.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub SearchSummaryPointAsync(ByVal memberID As Integer, ByVal memberData As SummaryPoint_Data, ByVal strResultText As String)
        ' Forwards with no token.
        Me.SearchSummaryPointAsync(memberID, memberData, strResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub SearchSummaryPointAsync(ByVal memberID As Integer, ByVal memberData As SummaryPoint_Data, ByVal strResultText As String, ByVal userState As Object)
        ' Lazily creates the shared SearchSummaryPoint callback.
        If (Me.SearchSummaryPointOperationCompleted Is Nothing) Then
            Me.SearchSummaryPointOperationCompleted = AddressOf Me.OnSearchSummaryPointOperationCompleted
        End If
        ' Returns immediately; the point summary arrives in SearchSummaryPointCompleted.
        Me.InvokeAsync("SearchSummaryPoint", New Object() {memberID, memberData, strResultText}, Me.SearchSummaryPointOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Translates the completion into the typed SearchSummaryPoint event.
    ''' </summary>
    Private Sub OnSearchSummaryPointOperationCompleted(ByVal arg As Object)
        If (Not (Me.SearchSummaryPointCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SearchSummaryPointCompleted(Me, New SearchSummaryPointCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/Prepaid_PrepaidCardInfo", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Prepaid_PrepaidCardInfo(ByVal cardID As Integer, ByVal cardProductLevelID As Integer, ByRef cardData As PrepaidInfo_Data, ByRef strResultText As String) As Boolean
        ' Identifies the card by two integers, cardID and cardProductLevelID. A PrepaidInfo_Data
        ' returns in slot 1 and the text in slot 2.
        Dim results() As Object = Me.Invoke("Prepaid_PrepaidCardInfo", New Object() {cardID, cardProductLevelID, cardData, strResultText})
        cardData = CType(results(1),PrepaidInfo_Data)
        strResultText = CType(results(2),String)
        ' cardData is replaced before the Boolean is returned, so callers should check the Boolean
        ' before trusting the card data.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub Prepaid_PrepaidCardInfoAsync(ByVal cardID As Integer, ByVal cardProductLevelID As Integer, ByVal cardData As PrepaidInfo_Data, ByVal strResultText As String)
        ' Passes a Nothing token to the full overload.
        Me.Prepaid_PrepaidCardInfoAsync(cardID, cardProductLevelID, cardData, strResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Prepaid_PrepaidCardInfoAsync(ByVal cardID As Integer, ByVal cardProductLevelID As Integer, ByVal cardData As PrepaidInfo_Data, ByVal strResultText As String, ByVal userState As Object)
        ' Creates the Prepaid_PrepaidCardInfo callback once for this instance.
        If (Me.Prepaid_PrepaidCardInfoOperationCompleted Is Nothing) Then
            Me.Prepaid_PrepaidCardInfoOperationCompleted = AddressOf Me.OnPrepaid_PrepaidCardInfoOperationCompleted
        End If
        ' Sends both IDs and the current output values in declaration order.
        Me.InvokeAsync("Prepaid_PrepaidCardInfo", New Object() {cardID, cardProductLevelID, cardData, strResultText}, Me.Prepaid_PrepaidCardInfoOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises Prepaid_PrepaidCardInfoCompleted when a handler exists.
    ''' </summary>
    Private Sub OnPrepaid_PrepaidCardInfoOperationCompleted(ByVal arg As Object)
        If (Not (Me.Prepaid_PrepaidCardInfoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent Prepaid_PrepaidCardInfoCompleted(Me, New Prepaid_PrepaidCardInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/Prepaid_PrepaidCardInfoFromCardNo", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Prepaid_PrepaidCardInfoFromCardNo(ByVal cardNo As String, ByVal currentDate As Date, ByRef cardData As PrepaidInfo_Data, ByRef strResultText As String) As Boolean
        ' Looks the card up by its number string and a caller-supplied Date. The slots match
        ' Prepaid_PrepaidCardInfo: card data at 1, text at 2.
        Dim results() As Object = Me.Invoke("Prepaid_PrepaidCardInfoFromCardNo", New Object() {cardNo, currentDate, cardData, strResultText})
        cardData = CType(results(1),PrepaidInfo_Data)
        strResultText = CType(results(2),String)
        ' The Boolean from slot 0 is returned after both ByRef values are set.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub Prepaid_PrepaidCardInfoFromCardNoAsync(ByVal cardNo As String, ByVal currentDate As Date, ByVal cardData As PrepaidInfo_Data, ByVal strResultText As String)
        ' Short overload with no correlation token.
        Me.Prepaid_PrepaidCardInfoFromCardNoAsync(cardNo, currentDate, cardData, strResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Prepaid_PrepaidCardInfoFromCardNoAsync(ByVal cardNo As String, ByVal currentDate As Date, ByVal cardData As PrepaidInfo_Data, ByVal strResultText As String, ByVal userState As Object)
        ' The callback field starts as Nothing and is filled on first use.
        If (Me.Prepaid_PrepaidCardInfoFromCardNoOperationCompleted Is Nothing) Then
            Me.Prepaid_PrepaidCardInfoFromCardNoOperationCompleted = AddressOf Me.OnPrepaid_PrepaidCardInfoFromCardNoOperationCompleted
        End If
        ' currentDate is taken from the argument, not from the clock at send time.
        Me.InvokeAsync("Prepaid_PrepaidCardInfoFromCardNo", New Object() {cardNo, currentDate, cardData, strResultText}, Me.Prepaid_PrepaidCardInfoFromCardNoOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Delivers Prepaid_PrepaidCardInfoFromCardNoCompleted with the raw results.
    ''' </summary>
    Private Sub OnPrepaid_PrepaidCardInfoFromCardNoOperationCompleted(ByVal arg As Object)
        If (Not (Me.Prepaid_PrepaidCardInfoFromCardNoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent Prepaid_PrepaidCardInfoFromCardNoCompleted(Me, New Prepaid_PrepaidCardInfoFromCardNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/Prepaid_GetPrepaidListFromMember", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Prepaid_GetPrepaidListFromMember(ByVal memberID As Integer, ByRef prepaidDataList() As PrepaidInfo_Data, ByRef dsPrepaidData As System.Data.DataSet, ByRef strResultText As String) As Boolean
        ' Returns every prepaid record for memberID twice over: as a PrepaidInfo_Data array in
        ' slot 1 and as a DataSet in slot 2, with the text in slot 3.
        Dim results() As Object = Me.Invoke("Prepaid_GetPrepaidListFromMember", New Object() {memberID, prepaidDataList, dsPrepaidData, strResultText})
        ' The whole array is replaced. An empty or Nothing result overwrites any list the caller
        ' passed in.
        prepaidDataList = CType(results(1),PrepaidInfo_Data())
        dsPrepaidData = CType(results(2),System.Data.DataSet)
        strResultText = CType(results(3),String)
        ' Slot 0 is read last, once all three outputs are assigned.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub Prepaid_GetPrepaidListFromMemberAsync(ByVal memberID As Integer, ByVal prepaidDataList() As PrepaidInfo_Data, ByVal dsPrepaidData As System.Data.DataSet, ByVal strResultText As String)
        ' Forwards with Nothing as userState.
        Me.Prepaid_GetPrepaidListFromMemberAsync(memberID, prepaidDataList, dsPrepaidData, strResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Prepaid_GetPrepaidListFromMemberAsync(ByVal memberID As Integer, ByVal prepaidDataList() As PrepaidInfo_Data, ByVal dsPrepaidData As System.Data.DataSet, ByVal strResultText As String, ByVal userState As Object)
        ' Lazily creates the shared Prepaid_GetPrepaidListFromMember callback.
        If (Me.Prepaid_GetPrepaidListFromMemberOperationCompleted Is Nothing) Then
            Me.Prepaid_GetPrepaidListFromMemberOperationCompleted = AddressOf Me.OnPrepaid_GetPrepaidListFromMemberOperationCompleted
        End If
        ' Sends memberID and the three current output values.
        Me.InvokeAsync("Prepaid_GetPrepaidListFromMember", New Object() {memberID, prepaidDataList, dsPrepaidData, strResultText}, Me.Prepaid_GetPrepaidListFromMemberOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises Prepaid_GetPrepaidListFromMemberCompleted carrying the four-slot array.
    ''' </summary>
    Private Sub OnPrepaid_GetPrepaidListFromMemberOperationCompleted(ByVal arg As Object)
        If (Not (Me.Prepaid_GetPrepaidListFromMemberCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent Prepaid_GetPrepaidListFromMemberCompleted(Me, New Prepaid_GetPrepaidListFromMemberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/Prepaid_SearchPrepaidListFromCardNo", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Prepaid_SearchPrepaidListFromCardNo(ByVal cardNo As String, ByRef prepaidDataList() As PrepaidInfo_Data, ByRef dsPrepaidData As System.Data.DataSet, ByRef strResultText As String) As Boolean
        ' Same outputs as the member-based list, but the search key is a card number string.
        ' Slots: 1 array, 2 DataSet, 3 text.
        Dim results() As Object = Me.Invoke("Prepaid_SearchPrepaidListFromCardNo", New Object() {cardNo, prepaidDataList, dsPrepaidData, strResultText})
        prepaidDataList = CType(results(1),PrepaidInfo_Data())
        ' dsPrepaidData is reassigned from slot 2 independently of the array in slot 1.
        dsPrepaidData = CType(results(2),System.Data.DataSet)
        strResultText = CType(results(3),String)
        ' Returns the Boolean from slot 0.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub Prepaid_SearchPrepaidListFromCardNoAsync(ByVal cardNo As String, ByVal prepaidDataList() As PrepaidInfo_Data, ByVal dsPrepaidData As System.Data.DataSet, ByVal strResultText As String)
        ' Token-less overload.
        Me.Prepaid_SearchPrepaidListFromCardNoAsync(cardNo, prepaidDataList, dsPrepaidData, strResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Prepaid_SearchPrepaidListFromCardNoAsync(ByVal cardNo As String, ByVal prepaidDataList() As PrepaidInfo_Data, ByVal dsPrepaidData As System.Data.DataSet, ByVal strResultText As String, ByVal userState As Object)
        ' First asynchronous call creates the callback; later ones reuse it.
        If (Me.Prepaid_SearchPrepaidListFromCardNoOperationCompleted Is Nothing) Then
            Me.Prepaid_SearchPrepaidListFromCardNoOperationCompleted = AddressOf Me.OnPrepaid_SearchPrepaidListFromCardNoOperationCompleted
        End If
        ' Starts the card-number search in the background.
        Me.InvokeAsync("Prepaid_SearchPrepaidListFromCardNo", New Object() {cardNo, prepaidDataList, dsPrepaidData, strResultText}, Me.Prepaid_SearchPrepaidListFromCardNoOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Delivers the search outcome to Prepaid_SearchPrepaidListFromCardNoCompleted.
    ''' </summary>
    Private Sub OnPrepaid_SearchPrepaidListFromCardNoOperationCompleted(ByVal arg As Object)
        If (Not (Me.Prepaid_SearchPrepaidListFromCardNoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent Prepaid_SearchPrepaidListFromCardNoCompleted(Me, New Prepaid_SearchPrepaidListFromCardNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/Prepaid_GetPrepaidData", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Prepaid_GetPrepaidData(ByVal cardNo As String, ByVal currentDate As Date, ByRef prepaidData As PrepaidInfo_Data, ByRef dsPrepaidData As System.Data.DataSet, ByRef strResultText As String) As Boolean
        ' Takes a card number and date. It returns one PrepaidInfo_Data in slot 1 plus a DataSet
        ' in slot 2 and text in slot 3, a single-card counterpart of the list searches.
        Dim results() As Object = Me.Invoke("Prepaid_GetPrepaidData", New Object() {cardNo, currentDate, prepaidData, dsPrepaidData, strResultText})
        prepaidData = CType(results(1),PrepaidInfo_Data)
        dsPrepaidData = CType(results(2),System.Data.DataSet)
        ' The result text comes from slot 3 because two data outputs come before it.
        strResultText = CType(results(3),String)
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub Prepaid_GetPrepaidDataAsync(ByVal cardNo As String, ByVal currentDate As Date, ByVal prepaidData As PrepaidInfo_Data, ByVal dsPrepaidData As System.Data.DataSet, ByVal strResultText As String)
        ' Passes Nothing as userState.
        Me.Prepaid_GetPrepaidDataAsync(cardNo, currentDate, prepaidData, dsPrepaidData, strResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Prepaid_GetPrepaidDataAsync(ByVal cardNo As String, ByVal currentDate As Date, ByVal prepaidData As PrepaidInfo_Data, ByVal dsPrepaidData As System.Data.DataSet, ByVal strResultText As String, ByVal userState As Object)
        ' Creates the Prepaid_GetPrepaidData callback the first time it is needed.
        If (Me.Prepaid_GetPrepaidDataOperationCompleted Is Nothing) Then
            Me.Prepaid_GetPrepaidDataOperationCompleted = AddressOf Me.OnPrepaid_GetPrepaidDataOperationCompleted
        End If
        ' Sends the five parts in the same order as the blocking call.
        Me.InvokeAsync("Prepaid_GetPrepaidData", New Object() {cardNo, currentDate, prepaidData, dsPrepaidData, strResultText}, Me.Prepaid_GetPrepaidDataOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises Prepaid_GetPrepaidDataCompleted with any error or cancellation included.
    ''' </summary>
    Private Sub OnPrepaid_GetPrepaidDataOperationCompleted(ByVal arg As Object)
        If (Not (Me.Prepaid_GetPrepaidDataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent Prepaid_GetPrepaidDataCompleted(Me, New Prepaid_GetPrepaidDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/Prepaid_GetPrepaidDataFromCardID", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Prepaid_GetPrepaidDataFromCardID(ByVal cardID As Integer, ByVal cardProductLevelID As Integer, ByVal currentDate As Date, ByRef prepaidData As PrepaidInfo_Data, ByRef dsPrepaidData As System.Data.DataSet, ByRef strResultText As String) As Boolean
        ' Addresses the card by cardID and cardProductLevelID instead of by number, and also sends
        ' currentDate. The outputs match Prepaid_GetPrepaidData: slots 1 to 3.
        Dim results() As Object = Me.Invoke("Prepaid_GetPrepaidDataFromCardID", New Object() {cardID, cardProductLevelID, currentDate, prepaidData, dsPrepaidData, strResultText})
        prepaidData = CType(results(1),PrepaidInfo_Data)
        dsPrepaidData = CType(results(2),System.Data.DataSet)
        strResultText = CType(results(3),String)
        ' The Boolean is returned only if Invoke did not throw.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub Prepaid_GetPrepaidDataFromCardIDAsync(ByVal cardID As Integer, ByVal cardProductLevelID As Integer, ByVal currentDate As Date, ByVal prepaidData As PrepaidInfo_Data, ByVal dsPrepaidData As System.Data.DataSet, ByVal strResultText As String)
        ' Forwards without a token.
        Me.Prepaid_GetPrepaidDataFromCardIDAsync(cardID, cardProductLevelID, currentDate, prepaidData, dsPrepaidData, strResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Prepaid_GetPrepaidDataFromCardIDAsync(ByVal cardID As Integer, ByVal cardProductLevelID As Integer, ByVal currentDate As Date, ByVal prepaidData As PrepaidInfo_Data, ByVal dsPrepaidData As System.Data.DataSet, ByVal strResultText As String, ByVal userState As Object)
        ' The callback is created lazily and kept for the instance.
        If (Me.Prepaid_GetPrepaidDataFromCardIDOperationCompleted Is Nothing) Then
            Me.Prepaid_GetPrepaidDataFromCardIDOperationCompleted = AddressOf Me.OnPrepaid_GetPrepaidDataFromCardIDOperationCompleted
        End If
        ' Sends six parts; the data outputs reach only the Completed handler.
        Me.InvokeAsync("Prepaid_GetPrepaidDataFromCardID", New Object() {cardID, cardProductLevelID, currentDate, prepaidData, dsPrepaidData, strResultText}, Me.Prepaid_GetPrepaidDataFromCardIDOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Converts the completion for Prepaid_GetPrepaidDataFromCardIDCompleted.
    ''' </summary>
    Private Sub OnPrepaid_GetPrepaidDataFromCardIDOperationCompleted(ByVal arg As Object)
        If (Not (Me.Prepaid_GetPrepaidDataFromCardIDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent Prepaid_GetPrepaidDataFromCardIDCompleted(Me, New Prepaid_GetPrepaidDataFromCardIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/PromotionPackage_GetPromotionPackageFromMemberID", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function PromotionPackage_GetPromotionPackageFromMemberID(ByVal memberID As Integer, ByVal currentDate As Date, ByRef dsPromotionPackageData As System.Data.DataSet, ByRef strResultText As String) As Boolean
        ' Sends memberID and a caller-supplied date. Only a DataSet (slot 1) and the text (slot 2)
        ' come back.
        Dim results() As Object = Me.Invoke("PromotionPackage_GetPromotionPackageFromMemberID", New Object() {memberID, currentDate, dsPromotionPackageData, strResultText})
        dsPromotionPackageData = CType(results(1),System.Data.DataSet)
        strResultText = CType(results(2),String)
        ' Returns slot 0 after dsPromotionPackageData and strResultText are replaced.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub PromotionPackage_GetPromotionPackageFromMemberIDAsync(ByVal memberID As Integer, ByVal currentDate As Date, ByVal dsPromotionPackageData As System.Data.DataSet, ByVal strResultText As String)
        ' Forwards with Nothing as userState.
        Me.PromotionPackage_GetPromotionPackageFromMemberIDAsync(memberID, currentDate, dsPromotionPackageData, strResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub PromotionPackage_GetPromotionPackageFromMemberIDAsync(ByVal memberID As Integer, ByVal currentDate As Date, ByVal dsPromotionPackageData As System.Data.DataSet, ByVal strResultText As String, ByVal userState As Object)
        ' Creates the callback the first time a package lookup by member runs asynchronously.
        If (Me.PromotionPackage_GetPromotionPackageFromMemberIDOperationCompleted Is Nothing) Then
            Me.PromotionPackage_GetPromotionPackageFromMemberIDOperationCompleted = AddressOf Me.OnPromotionPackage_GetPromotionPackageFromMemberIDOperationCompleted
        End If
        ' Starts the lookup; the caller's variables stay unchanged.
        Me.InvokeAsync("PromotionPackage_GetPromotionPackageFromMemberID", New Object() {memberID, currentDate, dsPromotionPackageData, strResultText}, Me.PromotionPackage_GetPromotionPackageFromMemberIDOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises PromotionPackage_GetPromotionPackageFromMemberIDCompleted when subscribed.
    ''' </summary>
    Private Sub OnPromotionPackage_GetPromotionPackageFromMemberIDOperationCompleted(ByVal arg As Object)
        If (Not (Me.PromotionPackage_GetPromotionPackageFromMemberIDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent PromotionPackage_GetPromotionPackageFromMemberIDCompleted(Me, New PromotionPackage_GetPromotionPackageFromMemberIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/PromotionPackage_GetPromotionPackageFromPackageID", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function PromotionPackage_GetPromotionPackageFromPackageID(ByVal packageID As Integer, ByVal productLevelID As Integer, ByRef dsPromotionPackageData As System.Data.DataSet, ByRef strResultText As String) As Boolean
        ' Looks a package up by packageID and productLevelID. The DataSet and text return in slots
        ' 1 and 2, as in the member-based lookup.
        Dim results() As Object = Me.Invoke("PromotionPackage_GetPromotionPackageFromPackageID", New Object() {packageID, productLevelID, dsPromotionPackageData, strResultText})
        dsPromotionPackageData = CType(results(1),System.Data.DataSet)
        strResultText = CType(results(2),String)
        ' Boolean from slot 0.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub PromotionPackage_GetPromotionPackageFromPackageIDAsync(ByVal packageID As Integer, ByVal productLevelID As Integer, ByVal dsPromotionPackageData As System.Data.DataSet, ByVal strResultText As String)
        ' Token-less overload.
        Me.PromotionPackage_GetPromotionPackageFromPackageIDAsync(packageID, productLevelID, dsPromotionPackageData, strResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub PromotionPackage_GetPromotionPackageFromPackageIDAsync(ByVal packageID As Integer, ByVal productLevelID As Integer, ByVal dsPromotionPackageData As System.Data.DataSet, ByVal strResultText As String, ByVal userState As Object)
        ' Lazily creates the shared callback for this operation.
        If (Me.PromotionPackage_GetPromotionPackageFromPackageIDOperationCompleted Is Nothing) Then
            Me.PromotionPackage_GetPromotionPackageFromPackageIDOperationCompleted = AddressOf Me.OnPromotionPackage_GetPromotionPackageFromPackageIDOperationCompleted
        End If
        ' Sends the four parts in declaration order.
        Me.InvokeAsync("PromotionPackage_GetPromotionPackageFromPackageID", New Object() {packageID, productLevelID, dsPromotionPackageData, strResultText}, Me.PromotionPackage_GetPromotionPackageFromPackageIDOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Delivers PromotionPackage_GetPromotionPackageFromPackageIDCompleted.
    ''' </summary>
    Private Sub OnPromotionPackage_GetPromotionPackageFromPackageIDOperationCompleted(ByVal arg As Object)
        If (Not (Me.PromotionPackage_GetPromotionPackageFromPackageIDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent PromotionPackage_GetPromotionPackageFromPackageIDCompleted(Me, New PromotionPackage_GetPromotionPackageFromPackageIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/UpdateSoftwareVersion", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UpdateSoftwareVersion(ByVal ComputerID As Integer, ByVal ProductLevelID As Integer, ByVal IPAddress As String, ByVal FrontVersion As String, ByVal FrontFileDate As String, ByVal FrontUpdateDate As String, ByVal backOfficeVersion As String, ByVal backOfficeFileDate As String, ByVal backOfficeUpdateDate As String, ByVal InvVersion As String, ByVal InvFileDate As String, ByVal InvUpdateDate As String, ByRef strResultText As String) As Boolean
        ' Thirteen request parts: two integer IDs, the IP address, then three version, file-date
        ' and update-date strings for each of three programs. Only the text comes back, in slot 1.
        ' The dates are plain strings sent as given.
        Dim results() As Object = Me.Invoke("UpdateSoftwareVersion", New Object() {ComputerID, ProductLevelID, IPAddress, FrontVersion, FrontFileDate, FrontUpdateDate, backOfficeVersion, backOfficeFileDate, backOfficeUpdateDate, InvVersion, InvFileDate, InvUpdateDate, strResultText})
        strResultText = CType(results(1),String)
        ' Slot 0 holds the Boolean; none of the twelve inputs is read back.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub UpdateSoftwareVersionAsync(ByVal ComputerID As Integer, ByVal ProductLevelID As Integer, ByVal IPAddress As String, ByVal FrontVersion As String, ByVal FrontFileDate As String, ByVal FrontUpdateDate As String, ByVal backOfficeVersion As String, ByVal backOfficeFileDate As String, ByVal backOfficeUpdateDate As String, ByVal InvVersion As String, ByVal InvFileDate As String, ByVal InvUpdateDate As String, ByVal strResultText As String)
        ' Forwards all thirteen values plus a Nothing token.
        Me.UpdateSoftwareVersionAsync(ComputerID, ProductLevelID, IPAddress, FrontVersion, FrontFileDate, FrontUpdateDate, backOfficeVersion, backOfficeFileDate, backOfficeUpdateDate, InvVersion, InvFileDate, InvUpdateDate, strResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub UpdateSoftwareVersionAsync(ByVal ComputerID As Integer, ByVal ProductLevelID As Integer, ByVal IPAddress As String, ByVal FrontVersion As String, ByVal FrontFileDate As String, ByVal FrontUpdateDate As String, ByVal backOfficeVersion As String, ByVal backOfficeFileDate As String, ByVal backOfficeUpdateDate As String, ByVal InvVersion As String, ByVal InvFileDate As String, ByVal InvUpdateDate As String, ByVal strResultText As String, ByVal userState As Object)
        ' Creates the UpdateSoftwareVersion callback once.
        If (Me.UpdateSoftwareVersionOperationCompleted Is Nothing) Then
            Me.UpdateSoftwareVersionOperationCompleted = AddressOf Me.OnUpdateSoftwareVersionOperationCompleted
        End If
        ' Argument order must stay identical to the blocking call for the request parts to line
        ' up.
        Me.InvokeAsync("UpdateSoftwareVersion", New Object() {ComputerID, ProductLevelID, IPAddress, FrontVersion, FrontFileDate, FrontUpdateDate, backOfficeVersion, backOfficeFileDate, backOfficeUpdateDate, InvVersion, InvFileDate, InvUpdateDate, strResultText}, Me.UpdateSoftwareVersionOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises UpdateSoftwareVersionCompleted with the two-slot result.
    ''' </summary>
    Private Sub OnUpdateSoftwareVersionOperationCompleted(ByVal arg As Object)
        If (Not (Me.UpdateSoftwareVersionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent UpdateSoftwareVersionCompleted(Me, New UpdateSoftwareVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/GetSoftwareVersion", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetSoftwareVersion(ByVal programTypeID As Integer, ByRef softwareData As Softwareversion_Data, ByRef strResultText As String) As Boolean
        ' Sends programTypeID and the current softwareData. A Softwareversion_Data returns in slot
        ' 1 and the text in slot 2.
        Dim results() As Object = Me.Invoke("GetSoftwareVersion", New Object() {programTypeID, softwareData, strResultText})
        softwareData = CType(results(1),Softwareversion_Data)
        strResultText = CType(results(2),String)
        ' Returns the Boolean after softwareData has been replaced.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub GetSoftwareVersionAsync(ByVal programTypeID As Integer, ByVal softwareData As Softwareversion_Data, ByVal strResultText As String)
        ' Forwards with no token.
        Me.GetSoftwareVersionAsync(programTypeID, softwareData, strResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetSoftwareVersionAsync(ByVal programTypeID As Integer, ByVal softwareData As Softwareversion_Data, ByVal strResultText As String, ByVal userState As Object)
        ' Lazily creates the GetSoftwareVersion callback.
        If (Me.GetSoftwareVersionOperationCompleted Is Nothing) Then
            Me.GetSoftwareVersionOperationCompleted = AddressOf Me.OnGetSoftwareVersionOperationCompleted
        End If
        ' Sends the three parts; the version object arrives through the event.
        Me.InvokeAsync("GetSoftwareVersion", New Object() {programTypeID, softwareData, strResultText}, Me.GetSoftwareVersionOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Delivers GetSoftwareVersionCompleted.
    ''' </summary>
    Private Sub OnGetSoftwareVersionOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetSoftwareVersionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetSoftwareVersionCompleted(Me, New GetSoftwareVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/ContentLastUpdate", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ContentLastUpdate(ByVal shopID As Integer, ByVal sectionID As Integer, ByVal limitContent As Integer, ByRef contentData() As News_CategoryData, ByRef strResultText As String) As Boolean
        ' shopID, sectionID and limitContent are only sent. The News_CategoryData array returns in
        ' slot 1 and the text in slot 2.
        Dim results() As Object = Me.Invoke("ContentLastUpdate", New Object() {shopID, sectionID, limitContent, contentData, strResultText})
        ' The array is replaced as a whole with whatever the service returns for the requested
        ' limit.
        contentData = CType(results(1),News_CategoryData())
        strResultText = CType(results(2),String)
        ' Boolean from slot 0.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub ContentLastUpdateAsync(ByVal shopID As Integer, ByVal sectionID As Integer, ByVal limitContent As Integer, ByVal contentData() As News_CategoryData, ByVal strResultText As String)
        ' Forwards with Nothing as userState.
        Me.ContentLastUpdateAsync(shopID, sectionID, limitContent, contentData, strResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub ContentLastUpdateAsync(ByVal shopID As Integer, ByVal sectionID As Integer, ByVal limitContent As Integer, ByVal contentData() As News_CategoryData, ByVal strResultText As String, ByVal userState As Object)
        ' Creates the ContentLastUpdate callback on first use.
        If (Me.ContentLastUpdateOperationCompleted Is Nothing) Then
            Me.ContentLastUpdateOperationCompleted = AddressOf Me.OnContentLastUpdateOperationCompleted
        End If
        ' Sends all five parts, including the current contentData array.
        Me.InvokeAsync("ContentLastUpdate", New Object() {shopID, sectionID, limitContent, contentData, strResultText}, Me.ContentLastUpdateOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises ContentLastUpdateCompleted when a handler is attached.
    ''' </summary>
    Private Sub OnContentLastUpdateOperationCompleted(ByVal arg As Object)
        If (Not (Me.ContentLastUpdateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ContentLastUpdateCompleted(Me, New ContentLastUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/ContentSection", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ContentSection(ByVal sectionData() As News_SectionData, ByRef strResultText As String) As Boolean
        ' sectionData is ByVal and only uploaded, so slot 1 is the result text rather than a
        ' returned array.
        Dim results() As Object = Me.Invoke("ContentSection", New Object() {sectionData, strResultText})
        strResultText = CType(results(1),String)
        ' Returns the Boolean. The uploaded sections are not echoed back.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub ContentSectionAsync(ByVal sectionData() As News_SectionData, ByVal strResultText As String)
        ' Token-less overload.
        Me.ContentSectionAsync(sectionData, strResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub ContentSectionAsync(ByVal sectionData() As News_SectionData, ByVal strResultText As String, ByVal userState As Object)
        ' Lazily creates the ContentSection callback.
        If (Me.ContentSectionOperationCompleted Is Nothing) Then
            Me.ContentSectionOperationCompleted = AddressOf Me.OnContentSectionOperationCompleted
        End If
        ' Sends the section array and the current text.
        Me.InvokeAsync("ContentSection", New Object() {sectionData, strResultText}, Me.ContentSectionOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Delivers ContentSectionCompleted with the two-slot result.
    ''' </summary>
    Private Sub OnContentSectionOperationCompleted(ByVal arg As Object)
        If (Not (Me.ContentSectionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ContentSectionCompleted(Me, New ContentSectionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/Member_UpdatePackage", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Member_UpdatePackage(ByVal objPackage() As Packagehistory, ByRef resultText As String) As Boolean
        ' Uploads the Packagehistory array and reads back only resultText from slot 1.
        Dim results() As Object = Me.Invoke("Member_UpdatePackage", New Object() {objPackage, resultText})
        resultText = CType(results(1),String)
        ' The Boolean is the only indication of whether the packages were accepted.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub Member_UpdatePackageAsync(ByVal objPackage() As Packagehistory, ByVal resultText As String)
        ' Forwards with no token.
        Me.Member_UpdatePackageAsync(objPackage, resultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Member_UpdatePackageAsync(ByVal objPackage() As Packagehistory, ByVal resultText As String, ByVal userState As Object)
        ' Creates the Member_UpdatePackage callback once per instance.
        If (Me.Member_UpdatePackageOperationCompleted Is Nothing) Then
            Me.Member_UpdatePackageOperationCompleted = AddressOf Me.OnMember_UpdatePackageOperationCompleted
        End If
        ' Sends the array and text; the handler receives the returned text.
        Me.InvokeAsync("Member_UpdatePackage", New Object() {objPackage, resultText}, Me.Member_UpdatePackageOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises Member_UpdatePackageCompleted.
    ''' </summary>
    Private Sub OnMember_UpdatePackageOperationCompleted(ByVal arg As Object)
        If (Not (Me.Member_UpdatePackageCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent Member_UpdatePackageCompleted(Me, New Member_UpdatePackageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/Payment_Paybyvoucher", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Payment_Paybyvoucher(ByRef dsData As System.Data.DataSet, ByRef resultText As String) As Boolean
        ' dsData is ByRef. It is sent with its current contents and replaced by the DataSet in
        ' slot 1, with resultText in slot 2.
        Dim results() As Object = Me.Invoke("Payment_Paybyvoucher", New Object() {dsData, resultText})
        dsData = CType(results(1),System.Data.DataSet)
        resultText = CType(results(2),String)
        ' Returns slot 0. A thrown fault leaves dsData and resultText as they were.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub Payment_PaybyvoucherAsync(ByVal dsData As System.Data.DataSet, ByVal resultText As String)
        ' Passes Nothing as userState.
        Me.Payment_PaybyvoucherAsync(dsData, resultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Payment_PaybyvoucherAsync(ByVal dsData As System.Data.DataSet, ByVal resultText As String, ByVal userState As Object)
        ' Lazily creates the Payment_Paybyvoucher callback.
        If (Me.Payment_PaybyvoucherOperationCompleted Is Nothing) Then
            Me.Payment_PaybyvoucherOperationCompleted = AddressOf Me.OnPayment_PaybyvoucherOperationCompleted
        End If
        ' Sends the current DataSet; the returned one reaches only the event handler.
        Me.InvokeAsync("Payment_Paybyvoucher", New Object() {dsData, resultText}, Me.Payment_PaybyvoucherOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Delivers Payment_PaybyvoucherCompleted.
    ''' </summary>
    Private Sub OnPayment_PaybyvoucherOperationCompleted(ByVal arg As Object)
        If (Not (Me.Payment_PaybyvoucherCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent Payment_PaybyvoucherCompleted(Me, New Payment_PaybyvoucherCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/WriteErrorLogFile", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function WriteErrorLogFile(ByVal errorFrom As String, ByVal errorString As String, ByVal logFileName As String) As Boolean
        ' Has no ByRef outputs; only the Boolean in slot 0 is read from the response.
        Dim results() As Object = Me.Invoke("WriteErrorLogFile", New Object() {errorFrom, errorString, logFileName})
        ' Returns whether the service reported the write as done.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub WriteErrorLogFileAsync(ByVal errorFrom As String, ByVal errorString As String, ByVal logFileName As String)
        ' Forwards with no token.
        Me.WriteErrorLogFileAsync(errorFrom, errorString, logFileName, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub WriteErrorLogFileAsync(ByVal errorFrom As String, ByVal errorString As String, ByVal logFileName As String, ByVal userState As Object)
        ' Creates the WriteErrorLogFile callback the first time it is needed.
        If (Me.WriteErrorLogFileOperationCompleted Is Nothing) Then
            Me.WriteErrorLogFileOperationCompleted = AddressOf Me.OnWriteErrorLogFileOperationCompleted
        End If
        ' Starts the call in the background; an unsubscribed caller never learns whether it
        ' failed.
        Me.InvokeAsync("WriteErrorLogFile", New Object() {errorFrom, errorString, logFileName}, Me.WriteErrorLogFileOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises WriteErrorLogFileCompleted with the one-slot result.
    ''' </summary>
    Private Sub OnWriteErrorLogFileOperationCompleted(ByVal arg As Object)
        If (Not (Me.WriteErrorLogFileCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent WriteErrorLogFileCompleted(Me, New WriteErrorLogFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/ClearRegisterMobileDevice", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ClearRegisterMobileDevice(ByVal MemberId As Integer, ByVal ds As System.Data.DataSet, ByRef xResultText As String) As Boolean
        ' MemberId and ds are only sent; the text returns in slot 1.
        Dim results() As Object = Me.Invoke("ClearRegisterMobileDevice", New Object() {MemberId, ds, xResultText})
        xResultText = CType(results(1),String)
        ' Boolean from slot 0.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub ClearRegisterMobileDeviceAsync(ByVal MemberId As Integer, ByVal ds As System.Data.DataSet, ByVal xResultText As String)
        ' Token-less overload.
        Me.ClearRegisterMobileDeviceAsync(MemberId, ds, xResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub ClearRegisterMobileDeviceAsync(ByVal MemberId As Integer, ByVal ds As System.Data.DataSet, ByVal xResultText As String, ByVal userState As Object)
        ' Lazily creates the ClearRegisterMobileDevice callback.
        If (Me.ClearRegisterMobileDeviceOperationCompleted Is Nothing) Then
            Me.ClearRegisterMobileDeviceOperationCompleted = AddressOf Me.OnClearRegisterMobileDeviceOperationCompleted
        End If
        ' Sends the member ID, DataSet and current text.
        Me.InvokeAsync("ClearRegisterMobileDevice", New Object() {MemberId, ds, xResultText}, Me.ClearRegisterMobileDeviceOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Delivers ClearRegisterMobileDeviceCompleted.
    ''' </summary>
    Private Sub OnClearRegisterMobileDeviceOperationCompleted(ByVal arg As Object)
        If (Not (Me.ClearRegisterMobileDeviceCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ClearRegisterMobileDeviceCompleted(Me, New ClearRegisterMobileDeviceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/ImportEVoucherSyncLogDataSetToHQ", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ImportEVoucherSyncLogDataSetToHQ(ByRef dsData As System.Data.DataSet, ByRef xResultText As String) As Boolean
        ' Round-trips dsData: the current DataSet is sent and replaced from slot 1, and
        ' xResultText from slot 2.
        Dim results() As Object = Me.Invoke("ImportEVoucherSyncLogDataSetToHQ", New Object() {dsData, xResultText})
        dsData = CType(results(1),System.Data.DataSet)
        xResultText = CType(results(2),String)
        ' Returns the Boolean once both ByRef values are set.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub ImportEVoucherSyncLogDataSetToHQAsync(ByVal dsData As System.Data.DataSet, ByVal xResultText As String)
        ' Forwards with Nothing as userState.
        Me.ImportEVoucherSyncLogDataSetToHQAsync(dsData, xResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub ImportEVoucherSyncLogDataSetToHQAsync(ByVal dsData As System.Data.DataSet, ByVal xResultText As String, ByVal userState As Object)
        ' Creates the callback on the first asynchronous import.
        If (Me.ImportEVoucherSyncLogDataSetToHQOperationCompleted Is Nothing) Then
            Me.ImportEVoucherSyncLogDataSetToHQOperationCompleted = AddressOf Me.OnImportEVoucherSyncLogDataSetToHQOperationCompleted
        End If
        ' Sends the DataSet and text; the caller's copies are not updated.
        Me.InvokeAsync("ImportEVoucherSyncLogDataSetToHQ", New Object() {dsData, xResultText}, Me.ImportEVoucherSyncLogDataSetToHQOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises ImportEVoucherSyncLogDataSetToHQCompleted.
    ''' </summary>
    Private Sub OnImportEVoucherSyncLogDataSetToHQOperationCompleted(ByVal arg As Object)
        If (Not (Me.ImportEVoucherSyncLogDataSetToHQCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ImportEVoucherSyncLogDataSetToHQCompleted(Me, New ImportEVoucherSyncLogDataSetToHQCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/ImportSaleTransactionCRM", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ImportSaleTransactionCRM(ByRef SyncJSonString As String, ByRef ResponseText As String, ByVal dsSet As System.Data.DataSet, ByVal JSonData As String) As Boolean
        ' Here the two ByRef strings come first, so slot 1 is SyncJSonString and slot 2 is
        ' ResponseText. dsSet and JSonData are only sent. All four go out in declaration order.
        Dim results() As Object = Me.Invoke("ImportSaleTransactionCRM", New Object() {SyncJSonString, ResponseText, dsSet, JSonData})
        SyncJSonString = CType(results(1),String)
        ResponseText = CType(results(2),String)
        ' Returns slot 0 after both strings have been replaced.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub ImportSaleTransactionCRMAsync(ByVal SyncJSonString As String, ByVal ResponseText As String, ByVal dsSet As System.Data.DataSet, ByVal JSonData As String)
        ' Forwards the four values with no token.
        Me.ImportSaleTransactionCRMAsync(SyncJSonString, ResponseText, dsSet, JSonData, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub ImportSaleTransactionCRMAsync(ByVal SyncJSonString As String, ByVal ResponseText As String, ByVal dsSet As System.Data.DataSet, ByVal JSonData As String, ByVal userState As Object)
        ' Lazily creates the ImportSaleTransactionCRM callback.
        If (Me.ImportSaleTransactionCRMOperationCompleted Is Nothing) Then
            Me.ImportSaleTransactionCRMOperationCompleted = AddressOf Me.OnImportSaleTransactionCRMOperationCompleted
        End If
        ' Sends the strings before the DataSet and JSON text, matching the blocking call's order.
        Me.InvokeAsync("ImportSaleTransactionCRM", New Object() {SyncJSonString, ResponseText, dsSet, JSonData}, Me.ImportSaleTransactionCRMOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Delivers ImportSaleTransactionCRMCompleted with the three-slot result.
    ''' </summary>
    Private Sub OnImportSaleTransactionCRMOperationCompleted(ByVal arg As Object)
        If (Not (Me.ImportSaleTransactionCRMCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ImportSaleTransactionCRMCompleted(Me, New ImportSaleTransactionCRMCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/ActivateMember", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ActivateMember(ByVal searchBy As Integer, ByVal memberCode As String, ByVal memberMobile As String, ByVal shopId As Integer, ByVal shopCode As String, ByVal shopName As String, ByRef memberData As Member_Data, ByRef dsMemberData As System.Data.DataSet, ByRef strResultText As String) As Boolean
        ' Sends the search key, the code and mobile, the shop's ID, code and name, and the current
        ' outputs. Member data, DataSet and text return in slots 1 to 3, the same layout as
        ' GetMember.
        Dim results() As Object = Me.Invoke("ActivateMember", New Object() {searchBy, memberCode, memberMobile, shopId, shopCode, shopName, memberData, dsMemberData, strResultText})
        memberData = CType(results(1),Member_Data)
        dsMemberData = CType(results(2),System.Data.DataSet)
        strResultText = CType(results(3),String)
        ' Boolean from slot 0, read after the three outputs are assigned.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub ActivateMemberAsync(ByVal searchBy As Integer, ByVal memberCode As String, ByVal memberMobile As String, ByVal shopId As Integer, ByVal shopCode As String, ByVal shopName As String, ByVal memberData As Member_Data, ByVal dsMemberData As System.Data.DataSet, ByVal strResultText As String)
        ' Forwards all nine values with no token.
        Me.ActivateMemberAsync(searchBy, memberCode, memberMobile, shopId, shopCode, shopName, memberData, dsMemberData, strResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub ActivateMemberAsync(ByVal searchBy As Integer, ByVal memberCode As String, ByVal memberMobile As String, ByVal shopId As Integer, ByVal shopCode As String, ByVal shopName As String, ByVal memberData As Member_Data, ByVal dsMemberData As System.Data.DataSet, ByVal strResultText As String, ByVal userState As Object)
        ' Creates the ActivateMember callback once per instance.
        If (Me.ActivateMemberOperationCompleted Is Nothing) Then
            Me.ActivateMemberOperationCompleted = AddressOf Me.OnActivateMemberOperationCompleted
        End If
        ' Starts the activation in the background; results reach only the Completed event.
        Me.InvokeAsync("ActivateMember", New Object() {searchBy, memberCode, memberMobile, shopId, shopCode, shopName, memberData, dsMemberData, strResultText}, Me.ActivateMemberOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises ActivateMemberCompleted when a handler is attached.
    ''' </summary>
    Private Sub OnActivateMemberOperationCompleted(ByVal arg As Object)
        If (Not (Me.ActivateMemberCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ActivateMemberCompleted(Me, New ActivateMemberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("pRoMiSeSystem/ImportDataCRMToHQ", RequestNamespace:="pRoMiSeSystem", ResponseNamespace:="pRoMiSeSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ImportDataCRMToHQ(ByRef dsData As System.Data.DataSet, ByRef xResultText As String) As Boolean
        ' Sends dsData and xResultText and replaces them from slots 1 and 2, the same round-trip
        ' as the other HQ imports.
        Dim results() As Object = Me.Invoke("ImportDataCRMToHQ", New Object() {dsData, xResultText})
        dsData = CType(results(1),System.Data.DataSet)
        xResultText = CType(results(2),String)
        ' Returns the Boolean from slot 0.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub ImportDataCRMToHQAsync(ByVal dsData As System.Data.DataSet, ByVal xResultText As String)
        ' Forwards with Nothing as userState.
        Me.ImportDataCRMToHQAsync(dsData, xResultText, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub ImportDataCRMToHQAsync(ByVal dsData As System.Data.DataSet, ByVal xResultText As String, ByVal userState As Object)
        ' Lazily creates the ImportDataCRMToHQ callback.
        If (Me.ImportDataCRMToHQOperationCompleted Is Nothing) Then
            Me.ImportDataCRMToHQOperationCompleted = AddressOf Me.OnImportDataCRMToHQOperationCompleted
        End If
        ' Starts the import; the returned DataSet reaches only the event handler.
        Me.InvokeAsync("ImportDataCRMToHQ", New Object() {dsData, xResultText}, Me.ImportDataCRMToHQOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Delivers ImportDataCRMToHQCompleted.
    ''' </summary>
    Private Sub OnImportDataCRMToHQOperationCompleted(ByVal arg As Object)
        If (Not (Me.ImportDataCRMToHQCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ImportDataCRMToHQCompleted(Me, New ImportDataCRMToHQCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        ' Cancels the pending asynchronous call that was started with this same userState. Its
        ' Completed event then reports Cancelled instead of a result.
        MyBase.CancelAsync(userState)
    End Sub

    ''' <summary>
    ''' Decides whether an address counts as a local development endpoint. Both the constructor and
    ''' the Url setter use it to drive the automatic credential choice.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' Nothing, or the String.Empty reference itself, is treated as non-local without parsing.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' The Uri constructor throws UriFormatException for a relative or malformed address. A bad
        ' Url value can therefore make the constructor or the Url setter throw from here.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class
