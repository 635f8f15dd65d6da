' Defines XML-serializable data classes for packages and their history, news sections, categories
' and content, software update settings, members, prepaid cards and point summaries, plus
' completion argument classes for asynchronous web service calls. Every data class keeps one
' private backing field per public property and does no validation, so XmlSerializer reads and
' writes each public property as an element in the pRoMiSeSystem namespace. Nested arrays (package
' history inside a package, content items inside a category) let one reply carry parent and child
' rows together. Each completion class receives a positional results array in its Friend
' constructor and unpacks it by index, calling RaiseExceptionIfNecessary first so that a failed or
' cancelled call throws instead of returning values.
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
''' Holds one package row together with its history entries. XmlType puts it in the pRoMiSeSystem
''' namespace, and XmlSerializer derives element names from the property names, so renaming a
''' property or changing that namespace string changes the XML this class reads and writes.
''' Serializable also lets runtime serializers copy the private fields directly. DebuggerStepThrough
''' makes the debugger step over these accessors instead of into them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="pRoMiSeSystem")>  _
Public Class packagedetail
    
    ''' <summary>
    ''' Backing fields start at their type defaults (0 for numbers, Nothing for strings and arrays,
    ''' Date.MinValue for dates) and keep those values unless a setter or the deserializer assigns
    ''' them; nothing in the class checks ranges, required values or relations between fields.
    ''' </summary>
    Private packageIDField As Integer
    
    Private productLevelIDField As Integer
    
    Private productCodeField As String
    
    Private transactionIDField As Integer
    
    Private computerIDField As Integer
    
    Private orderDetailIDField As Integer
    
    ''' <summary>
    ''' ExpireDate, PurchaseDate and UpdateDate are value-type Dates, so a date that was never set,
    ''' for example because its element was absent from the XML, reads as Date.MinValue rather than
    ''' Nothing; callers testing for a missing date must compare against Date.MinValue.
    ''' </summary>
    Private expireDateField As Date
    
    Private purchaseDateField As Date
    
    Private memberIDField As Integer
    
    Private packageFirstNameField As String
    
    Private packageLastNameField As String
    
    Private packageDisplayNameField As String
    
    Private packageNumberField As String
    
    Private packageNoteField As String
    
    ''' <summary>
    ''' Deleted is an Integer, not a Boolean, so callers compare it numerically; this class gives no
    ''' meaning to particular values and accepts any Integer.
    ''' </summary>
    Private deletedField As Integer
    
    Private updateDateField As Date
    
    Private vATTypeField As Integer
    
    Private packageProductTypeField As Integer
    
    ''' <summary>
    ''' PackageOriginalAmount is Integer while PackageCurrentAmount is Decimal. Arithmetic between
    ''' them widens the Integer, so original 10 and current 7.5 give a difference of 2.5. Under
    ''' Option Strict Off an implicit assignment of a Decimal such as 2.5 into an Integer property
    ''' compiles and rounds half to even, giving 2, so fractional amounts are lost on that path.
    ''' </summary>
    Private packageOriginalAmountField As Integer
    
    Private packageCurrentAmountField As Decimal
    
    ''' <summary>
    ''' MaxAllowEditAmount is a separate Integer; no code here compares it with either amount or
    ''' limits edits by it.
    ''' </summary>
    Private maxAllowEditAmountField As Integer
    
    Private packagePriceField As Decimal
    
    ''' <summary>
    ''' AllowUseInShop is kept as a String, not a Boolean, so callers must compare text; nothing
    ''' here parses or normalises it.
    ''' </summary>
    Private allowUseInShopField As String
    
    ''' <summary>
    ''' Nothing until a setter or the deserializer assigns it, so code looping over PackageHistory
    ''' must check for Nothing first.
    ''' </summary>
    Private packageHistoryField() As Packagehistory
    
    '''<remarks/>
    Public Property PackageID() As Integer
        Get
            ' Each property is a direct pass-through to its backing field: the getter returns the
            ' field and the setter assigns it, with no copying, conversion or change notification,
            ' so setting a value has no side effect beyond that field.
            Return Me.packageIDField
        End Get
        Set
            Me.packageIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ProductLevelID() As Integer
        Get
            Return Me.productLevelIDField
        End Get
        Set
            Me.productLevelIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ProductCode() As String
        Get
            Return Me.productCodeField
        End Get
        Set
            Me.productCodeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property TransactionID() As Integer
        Get
            Return Me.transactionIDField
        End Get
        Set
            Me.transactionIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ComputerID() As Integer
        Get
            Return Me.computerIDField
        End Get
        Set
            Me.computerIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property OrderDetailID() As Integer
        Get
            Return Me.orderDetailIDField
        End Get
        Set
            Me.orderDetailIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ExpireDate() As Date
        Get
            Return Me.expireDateField
        End Get
        Set
            Me.expireDateField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PurchaseDate() As Date
        Get
            Return Me.purchaseDateField
        End Get
        Set
            Me.purchaseDateField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property MemberID() As Integer
        Get
            Return Me.memberIDField
        End Get
        Set
            Me.memberIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PackageFirstName() As String
        Get
            Return Me.packageFirstNameField
        End Get
        Set
            Me.packageFirstNameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PackageLastName() As String
        Get
            Return Me.packageLastNameField
        End Get
        Set
            Me.packageLastNameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PackageDisplayName() As String
        Get
            Return Me.packageDisplayNameField
        End Get
        Set
            Me.packageDisplayNameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PackageNumber() As String
        Get
            Return Me.packageNumberField
        End Get
        Set
            Me.packageNumberField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PackageNote() As String
        Get
            Return Me.packageNoteField
        End Get
        Set
            Me.packageNoteField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Deleted() As Integer
        Get
            Return Me.deletedField
        End Get
        Set
            Me.deletedField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property UpdateDate() As Date
        Get
            Return Me.updateDateField
        End Get
        Set
            Me.updateDateField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property VATType() As Integer
        Get
            Return Me.vATTypeField
        End Get
        Set
            Me.vATTypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PackageProductType() As Integer
        Get
            Return Me.packageProductTypeField
        End Get
        Set
            Me.packageProductTypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PackageOriginalAmount() As Integer
        Get
            Return Me.packageOriginalAmountField
        End Get
        Set
            Me.packageOriginalAmountField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PackageCurrentAmount() As Decimal
        Get
            Return Me.packageCurrentAmountField
        End Get
        Set
            Me.packageCurrentAmountField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property MaxAllowEditAmount() As Integer
        Get
            Return Me.maxAllowEditAmountField
        End Get
        Set
            Me.maxAllowEditAmountField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PackagePrice() As Decimal
        Get
            Return Me.packagePriceField
        End Get
        Set
            Me.packagePriceField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property AllowUseInShop() As String
        Get
            Return Me.allowUseInShopField
        End Get
        Set
            Me.allowUseInShopField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PackageHistory() As Packagehistory()
        Get
            ' Returns the same array instance held in the field, not a copy, so replacing an
            ' element through this getter changes the history carried by this package.
            Return Me.packageHistoryField
        End Get
        Set
            ' Replaces the whole array reference; the previous array is no longer held by this
            ' object, and assigning Nothing clears the history it carries.
            Me.packageHistoryField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="pRoMiSeSystem")>  _
Public Class Packagehistory
    
    ''' <summary>
    ''' PackageHistoryID identifies this history row. PackageID, ProductLevelID, TransactionID,
    ''' ComputerID, OrderDetailID and ProductCode repeat columns also found on packagedetail, and
    ''' nothing here checks that they match the package whose PackageHistory array holds this entry.
    ''' </summary>
    Private packageHistoryIDField As Integer
    
    Private packageIDField As Integer
    
    Private productLevelIDField As Integer
    
    Private transactionIDField As Integer
    
    Private computerIDField As Integer
    
    Private orderDetailIDField As Integer
    
    Private productCodeField As String
    
    ''' <summary>
    ''' PackageStatus is an Integer with no meaning attached in this class; any value is accepted.
    ''' </summary>
    Private packageStatusField As Integer
    
    ''' <summary>
    ''' CommissionPrice and CommissionPriceVAT are independent Decimals; neither is computed from
    ''' the other, so both must be set by the caller or by the reply.
    ''' </summary>
    Private commissionPriceField As Decimal
    
    Private commissionPriceVATField As Decimal
    
    Private additionalPriceField As Decimal
    
    ''' <summary>
    ''' PackageSessionAmount is Decimal, like packagedetail.PackageCurrentAmount, so fractional
    ''' values survive here without rounding.
    ''' </summary>
    Private packageSessionAmountField As Decimal
    
    ''' <summary>
    ''' The property backed by this field is named Updatedate, which differs in casing from
    ''' packagedetail.UpdateDate; XML element names are case-sensitive, so the two classes write
    ''' different element names for their update dates.
    ''' </summary>
    Private updatedateField As Date
    
    '''<remarks/>
    Public Property PackageHistoryID() As Integer
        Get
            Return Me.packageHistoryIDField
        End Get
        Set
            Me.packageHistoryIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PackageID() As Integer
        Get
            Return Me.packageIDField
        End Get
        Set
            Me.packageIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ProductLevelID() As Integer
        Get
            Return Me.productLevelIDField
        End Get
        Set
            Me.productLevelIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property TransactionID() As Integer
        Get
            Return Me.transactionIDField
        End Get
        Set
            Me.transactionIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ComputerID() As Integer
        Get
            Return Me.computerIDField
        End Get
        Set
            Me.computerIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property OrderDetailID() As Integer
        Get
            Return Me.orderDetailIDField
        End Get
        Set
            Me.orderDetailIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ProductCode() As String
        Get
            Return Me.productCodeField
        End Get
        Set
            Me.productCodeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PackageStatus() As Integer
        Get
            Return Me.packageStatusField
        End Get
        Set
            Me.packageStatusField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CommissionPrice() As Decimal
        Get
            Return Me.commissionPriceField
        End Get
        Set
            Me.commissionPriceField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CommissionPriceVAT() As Decimal
        Get
            Return Me.commissionPriceVATField
        End Get
        Set
            Me.commissionPriceVATField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property AdditionalPrice() As Decimal
        Get
            Return Me.additionalPriceField
        End Get
        Set
            Me.additionalPriceField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PackageSessionAmount() As Decimal
        Get
            Return Me.packageSessionAmountField
        End Get
        Set
            Me.packageSessionAmountField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Updatedate() As Date
        Get
            Return Me.updatedateField
        End Get
        Set
            Me.updatedateField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="pRoMiSeSystem")>  _
Public Class News_SectionData
    
    ''' <summary>
    ''' SectionID is the key that News_CategoryData and News_ContentData also carry; these objects
    ''' hold no references to one another, so the caller keeps the IDs consistent. Published is an
    ''' Integer rather than a Boolean.
    ''' </summary>
    Private sectionIDField As Integer
    
    Private sectionTitleField As String
    
    Private sectionDescriptionField As String
    
    Private publishedField As Integer
    
    '''<remarks/>
    Public Property SectionID() As Integer
        Get
            Return Me.sectionIDField
        End Get
        Set
            Me.sectionIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property SectionTitle() As String
        Get
            Return Me.sectionTitleField
        End Get
        Set
            Me.sectionTitleField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property SectionDescription() As String
        Get
            Return Me.sectionDescriptionField
        End Get
        Set
            Me.sectionDescriptionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Published() As Integer
        Get
            Return Me.publishedField
        End Get
        Set
            Me.publishedField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="pRoMiSeSystem")>  _
Public Class News_ContentData
    
    ''' <summary>
    ''' A content item carries both SectionID and CategoryID. When it sits inside
    ''' News_CategoryData.ContentDetail these values are not compared with the category's own IDs,
    ''' so a mismatch is stored as given.
    ''' </summary>
    Private sectionIDField As Integer
    
    Private categoryIDField As Integer
    
    Private contentIDField As Integer
    
    ''' <summary>
    ''' Status is free text while Published is an Integer; the two are stored independently and
    ''' neither is derived from the other.
    ''' </summary>
    Private statusField As String
    
    Private titleField As String
    
    Private descriptionField As String
    
    Private detailField As String
    
    ''' <summary>
    ''' Created and Modified read as Date.MinValue until set, and nothing requires Modified to be
    ''' later than Created.
    ''' </summary>
    Private createdField As Date
    
    Private modifiedField As Date
    
    Private publishedField As Integer
    
    ''' <summary>
    ''' No check keeps StartPublished before FinishPublished; code that filters content by a
    ''' publication window must handle reversed dates and unset Date.MinValue values itself.
    ''' </summary>
    Private startPublishedField As Date
    
    Private finishPublishedField As Date
    
    ''' <summary>
    ''' InsertStaffID and UpdateStaffID are plain Integers; 0 is what an unset value reads as.
    ''' </summary>
    Private insertStaffIDField As Integer
    
    Private updateStaffIDField As Integer
    
    '''<remarks/>
    Public Property SectionID() As Integer
        Get
            Return Me.sectionIDField
        End Get
        Set
            Me.sectionIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CategoryID() As Integer
        Get
            Return Me.categoryIDField
        End Get
        Set
            Me.categoryIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ContentID() As Integer
        Get
            Return Me.contentIDField
        End Get
        Set
            Me.contentIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Title() As String
        Get
            Return Me.titleField
        End Get
        Set
            Me.titleField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Detail() As String
        Get
            Return Me.detailField
        End Get
        Set
            Me.detailField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Created() As Date
        Get
            Return Me.createdField
        End Get
        Set
            Me.createdField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Modified() As Date
        Get
            Return Me.modifiedField
        End Get
        Set
            Me.modifiedField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Published() As Integer
        Get
            Return Me.publishedField
        End Get
        Set
            Me.publishedField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property StartPublished() As Date
        Get
            Return Me.startPublishedField
        End Get
        Set
            Me.startPublishedField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FinishPublished() As Date
        Get
            Return Me.finishPublishedField
        End Get
        Set
            Me.finishPublishedField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property InsertStaffID() As Integer
        Get
            Return Me.insertStaffIDField
        End Get
        Set
            Me.insertStaffIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property UpdateStaffID() As Integer
        Get
            Return Me.updateStaffIDField
        End Get
        Set
            Me.updateStaffIDField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="pRoMiSeSystem")>  _
Public Class News_CategoryData
    
    Private sectionIDField As Integer
    
    Private categoryIDField As Integer
    
    Private categoryTitleField As String
    
    Private categoryDescriptionField As String
    
    ''' <summary>
    ''' Nothing until assigned; the getter hands out this array by reference, so changes to its
    ''' elements are seen by every holder of this category object.
    ''' </summary>
    Private contentDetailField() As News_ContentData
    
    ''' <summary>
    ''' ContentTotal is set independently of ContentDetail, so it can differ from
    ''' ContentDetail.Length; code needing the number of items actually present must use the array,
    ''' checking it for Nothing first.
    ''' </summary>
    Private contentTotalField As Integer
    
    '''<remarks/>
    Public Property SectionID() As Integer
        Get
            Return Me.sectionIDField
        End Get
        Set
            Me.sectionIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CategoryID() As Integer
        Get
            Return Me.categoryIDField
        End Get
        Set
            Me.categoryIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CategoryTitle() As String
        Get
            Return Me.categoryTitleField
        End Get
        Set
            Me.categoryTitleField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CategoryDescription() As String
        Get
            Return Me.categoryDescriptionField
        End Get
        Set
            Me.categoryDescriptionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ContentDetail() As News_ContentData()
        Get
            Return Me.contentDetailField
        End Get
        Set
            Me.contentDetailField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ContentTotal() As Integer
        Get
            Return Me.contentTotalField
        End Get
        Set
            Me.contentTotalField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="pRoMiSeSystem")>  _
Public Class Softwareversion_Data
    
    ''' <summary>
    ''' Groups settings read when fetching updates: a server address, FTP user name and password, a
    ''' server path and a version string, keyed by ProgramTypeID and PropertyLevelID. All values are
    ''' strings passed through unchanged.
    ''' </summary>
    Private programTypeIDField As Integer
    
    Private propertyLevelIDField As Integer
    
    Private iPHQServerField As String
    
    Private fTPUserNameField As String
    
    Private fTPPasswordField As String
    
    Private updateServerPathField As String
    
    ''' <summary>
    ''' FileVersion is a String, so ordinal string comparison orders versions character by
    ''' character: "10.0" sorts before "9.0". Parse it, for example with System.Version, when
    ''' numeric ordering matters.
    ''' </summary>
    Private fileVersionField As String
    
    ''' <summary>
    ''' LastUpdate reads as Date.MinValue when it has not been set.
    ''' </summary>
    Private lastUpdateField As Date
    
    '''<remarks/>
    Public Property ProgramTypeID() As Integer
        Get
            Return Me.programTypeIDField
        End Get
        Set
            Me.programTypeIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PropertyLevelID() As Integer
        Get
            Return Me.propertyLevelIDField
        End Get
        Set
            Me.propertyLevelIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property IPHQServer() As String
        Get
            Return Me.iPHQServerField
        End Get
        Set
            Me.iPHQServerField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FTPUserName() As String
        Get
            Return Me.fTPUserNameField
        End Get
        Set
            Me.fTPUserNameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FTPPassword() As String
        Get
            Return Me.fTPPasswordField
        End Get
        Set
            Me.fTPPasswordField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property UpdateServerPath() As String
        Get
            Return Me.updateServerPathField
        End Get
        Set
            Me.updateServerPathField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FileVersion() As String
        Get
            Return Me.fileVersionField
        End Get
        Set
            Me.fileVersionField = value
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
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="pRoMiSeSystem")>  _
Public Class Member_Data
    
    ''' <summary>
    ''' Member summary handed out by the member search and lookup completion classes below, either
    ''' as a single object or as an array. Activated is an Integer flag and ExpireDate a value-type
    ''' Date, so unset values read as 0 and Date.MinValue.
    ''' </summary>
    Private memberIDField As Integer
    
    Private memberCodeField As String
    
    Private memberFirstNameField As String
    
    Private memberLastNameField As String
    
    Private memberMobileField As String
    
    Private expireDateField As Date
    
    Private activatedField As Integer
    
    '''<remarks/>
    Public Property MemberID() As Integer
        Get
            Return Me.memberIDField
        End Get
        Set
            Me.memberIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property MemberCode() As String
        Get
            Return Me.memberCodeField
        End Get
        Set
            Me.memberCodeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property MemberFirstName() As String
        Get
            Return Me.memberFirstNameField
        End Get
        Set
            Me.memberFirstNameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property MemberLastName() As String
        Get
            Return Me.memberLastNameField
        End Get
        Set
            Me.memberLastNameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property MemberMobile() As String
        Get
            Return Me.memberMobileField
        End Get
        Set
            Me.memberMobileField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ExpireDate() As Date
        Get
            Return Me.expireDateField
        End Get
        Set
            Me.expireDateField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Activated() As Integer
        Get
            Return Me.activatedField
        End Get
        Set
            Me.activatedField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="pRoMiSeSystem")>  _
Public Enum SearchMemberBy
    
    '''<remarks/>
    MemberCode
    
    '''<remarks/>
    MemberMobile
    
    '''<remarks/>
    MemberName
End Enum

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="pRoMiSeSystem")>  _
Public Class PrepaidInfo_Data
    
    ''' <summary>
    ''' Carries card data together with copies of member identity fields (MemberID, MemberCode,
    ''' first and last name), so a prepaid card can be shown without a separate Member_Data lookup;
    ''' these copies are not linked to any Member_Data instance and can go stale independently.
    ''' </summary>
    Private cardIDField As Integer
    
    Private cardProductLevelIDField As Integer
    
    ''' <summary>
    ''' CurrentAmount and DepositAmount are independent Decimals; nothing here keeps CurrentAmount
    ''' within DepositAmount or recomputes either one.
    ''' </summary>
    Private currentAmountField As Decimal
    
    Private depositAmountField As Decimal
    
    Private cardNoField As String
    
    Private memberIDField As Integer
    
    Private memberCodeField As String
    
    Private memberFirstNameField As String
    
    Private memberLastNameField As String
    
    Private expireDateField As Date
    
    Private activatedField As Integer
    
    ''' <summary>
    ''' UpdateAmountDateTime is stored as given; nothing updates it when CurrentAmount changes
    ''' through its setter.
    ''' </summary>
    Private updateAmountDateTimeField As Date
    
    '''<remarks/>
    Public Property CardID() As Integer
        Get
            Return Me.cardIDField
        End Get
        Set
            Me.cardIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CardProductLevelID() As Integer
        Get
            Return Me.cardProductLevelIDField
        End Get
        Set
            Me.cardProductLevelIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CurrentAmount() As Decimal
        Get
            Return Me.currentAmountField
        End Get
        Set
            Me.currentAmountField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DepositAmount() As Decimal
        Get
            Return Me.depositAmountField
        End Get
        Set
            Me.depositAmountField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CardNo() As String
        Get
            Return Me.cardNoField
        End Get
        Set
            Me.cardNoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property MemberID() As Integer
        Get
            Return Me.memberIDField
        End Get
        Set
            Me.memberIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property MemberCode() As String
        Get
            Return Me.memberCodeField
        End Get
        Set
            Me.memberCodeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property MemberFirstName() As String
        Get
            Return Me.memberFirstNameField
        End Get
        Set
            Me.memberFirstNameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property MemberLastName() As String
        Get
            Return Me.memberLastNameField
        End Get
        Set
            Me.memberLastNameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ExpireDate() As Date
        Get
            Return Me.expireDateField
        End Get
        Set
            Me.expireDateField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Activated() As Integer
        Get
            Return Me.activatedField
        End Get
        Set
            Me.activatedField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property UpdateAmountDateTime() As Date
        Get
            Return Me.updateAmountDateTimeField
        End Get
        Set
            Me.updateAmountDateTimeField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="pRoMiSeSystem")>  _
Public Class SummaryPoint_Data
    
    ''' <summary>
    ''' Point total for one member keyed by MemberID. TotalPoint is Decimal, so fractional points
    ''' such as 12.5 are kept exactly, and UpdatePoint reads as Date.MinValue until set.
    ''' </summary>
    Private memberIDField As Integer
    
    Private totalPointField As Decimal
    
    Private updatePointField As Date
    
    '''<remarks/>
    Public Property MemberID() As Integer
        Get
            Return Me.memberIDField
        End Get
        Set
            Me.memberIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property TotalPoint() As Decimal
        Get
            Return Me.totalPointField
        End Get
        Set
            Me.totalPointField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property UpdatePoint() As Date
        Get
            Return Me.updatePointField
        End Get
        Set
            Me.updatePointField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ExportDataSetToBranchCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Reply values in the fixed order the call produced them: slot 0 is the Boolean return value
    ''' and later slots hold the extra outputs. For results {True, ds, "OK"}, Result gives True,
    ''' dsResultList casts ds, and xResultText gives "OK".
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend, so only code in this assembly creates these arguments. The base constructor stores
    ''' the exception, the cancellation flag and the caller's state object that
    ''' RaiseExceptionIfNecessary checks later.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Keeps the array reference without copying it or checking its length; an array shorter
        ' than a getter's index makes that getter throw IndexOutOfRangeException.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Boolean
        Get
            ' RaiseExceptionIfNecessary throws TargetInvocationException wrapping Error when the
            ' call failed, and otherwise InvalidOperationException when it was cancelled, so no
            ' getter returns a value from a failed or cancelled call.
            Me.RaiseExceptionIfNecessary
            ' Converting Nothing to Boolean yields False, so an empty slot 0 reads as False rather
            ' than throwing.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property dsResultList() As System.Data.DataSet()
        Get
            Me.RaiseExceptionIfNecessary
            ' Slot 1 holds an array of DataSets here, unlike the single DataSet used by the other
            ' completion classes; a single DataSet in this slot makes the cast throw
            ' InvalidCastException.
            Return CType(Me.results(1),System.Data.DataSet())
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property xResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Slot 2 carries the text output; casting Nothing to String yields Nothing, so callers
            ' must check before using string members.
            Return CType(Me.results(2),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class AutoUpdateDataSetToHQCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Reads only slots 0 and 1, so a two-element results array is enough for every getter in this
    ''' class.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property dsResult() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' Slot 1 is a single DataSet; each read repeats the check and the cast but returns the
            ' same instance stored in the array.
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ImportRewardPointSummaryAtHQCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Same three-slot layout as ExportDataSetToBranchCompletedEventArgs, except that slot 1 is a
    ''' single DataSet rather than an array.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' Result must be read from the completion handler or later; until the base class is
            ' given Error or Cancelled at construction, the check in this getter never throws.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property dsData() As System.Data.DataSet
        Get
            ' Returns the DataSet instance held in the results array, so tables or rows changed
            ' through it are seen by later reads of this property.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property xResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Slot 2 is read separately from slot 1, so a reply with text but no DataSet returns
            ' the text while dsData returns Nothing.
            Return CType(Me.results(2),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ImportSummarySaleByDateToHQCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Same layout as ImportRewardPointSummaryAtHQCompletedEventArgs: Boolean in slot 0, DataSet in
    ''' slot 1, text in slot 2.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property dsData() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' Casting Nothing to DataSet yields Nothing, so an empty slot 1 reads as Nothing
            ' without an exception.
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property xResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Reading this property on a failed call throws the wrapped error, so handlers that
            ' want the text after a failure must inspect Error instead.
            Return CType(Me.results(2),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class SearchMemberForCheckReNewMemberCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Four-slot layout: Boolean in slot 0, Member_Data array in slot 1, DataSet in slot 2 and text
    ''' in slot 3.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property memberData() As Member_Data()
        Get
            Me.RaiseExceptionIfNecessary
            ' The Member_Data array and the DataSet in slot 2 are separate outputs; nothing here
            ' reconciles them, so their row counts can differ and either can be Nothing.
            Return CType(Me.results(1),Member_Data())
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property dsMemberData() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(2),System.Data.DataSet)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property strResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Slot 3 is the last slot this class reads, so the results array must hold at least
            ' four elements.
            Return CType(Me.results(3),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class SearchMemberCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Same four-slot layout as SearchMemberForCheckReNewMemberCompletedEventArgs, with an array of
    ''' members in slot 1.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property memberData() As Member_Data()
        Get
            Me.RaiseExceptionIfNecessary
            ' Returns the array instance from the results array, not a copy; an empty search can
            ' come back as Nothing or as a zero-length array, and both need handling.
            Return CType(Me.results(1),Member_Data())
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property dsMemberData() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(2),System.Data.DataSet)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property strResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(3),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetMemberCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Same four slots as the search classes, but slot 1 holds one Member_Data rather than an
    ''' array.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property memberData() As Member_Data
        Get
            Me.RaiseExceptionIfNecessary
            ' A Member_Data array in slot 1 makes this cast throw InvalidCastException, and
            ' Nothing reads as Nothing when no member was returned.
            Return CType(Me.results(1),Member_Data)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property dsMemberData() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(2),System.Data.DataSet)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property strResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Text output in slot 3; callers often read it alongside a False Result, and a Nothing
            ' slot reads as Nothing.
            Return CType(Me.results(3),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetMemberAndDataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Same layout as GetMemberCompletedEventArgs: Boolean, single Member_Data, DataSet, then text.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property memberData() As Member_Data
        Get
            Me.RaiseExceptionIfNecessary
            ' Each read re-checks for error or cancellation before the cast, so caching the
            ' returned member in the handler avoids repeating that work.
            Return CType(Me.results(1),Member_Data)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property dsMemberData() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(2),System.Data.DataSet)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property strResultText() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Slot 3 is the final output, so this getter is the one that throws
            ' IndexOutOfRangeException first when the results array holds fewer than four
            ' elements.
            Return CType(Me.results(3),String)
        End Get
    End Property
End Class
