' Defines three serializable data carriers for organizations and their clinic links, which the
' data contract serializer writes and reads. Organization holds address, contact, code and audit
' values, plus two arrays of ClinicOrganization: one for current links and one for deleted links.
' OrganizationReadOnly carries a smaller set of values with a nullable Cln_ID. Every property is a
' plain get/set over one private backing field, so no value is validated, derived or copied on the
' way in or out. The contract name and namespace on each class, and the property names, fix the
' wire format, so renaming any of them breaks exchange with peers that still expect the old names.
Namespace Services.SystemAdministration.BusinessObjects

	''' <summary>
	''' The debugger steps over the accessor bodies of this class, so breakpoints inside them are
	''' skipped during stepping while this attribute stays in place.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	<System.Runtime.Serialization.DataContractAttribute(Name:="Organization", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
	Public Class Organization
		Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

		''' <summary>
		''' Backing fields are listed in ordinal alphabetical order. That is the order the data
		''' contract serializer writes DataMember properties when no Order is given, so the
		''' declaration list mirrors the wire order.
		''' </summary>
		Private AttentionNmField As String
		Private BusinessAreaCodeField As String
		Private BusinessPhoneExtField As String
		Private BusinessPhoneNrField As String
		Private CityField As String
		''' <summary>
		''' Deleted links travel in their own array beside ClinicOrganizationList, and the class
		''' does not check that an entry appears in only one of them. Both arrays start as Nothing,
		''' so readers must test for Nothing before enumerating either one.
		''' </summary>
		Private ClinicOrganizationDeletedListField() As ClinicOrganization
		Private ClinicOrganizationListField() As ClinicOrganization
		Private CountyNmField As String
		Private EmailAddressField As String
		Private FaxAreaCodeField As String
		Private FaxPhoneNumberField As String
		''' <summary>
		''' ID and the audit Guids are value types with no null state, unlike the nullable Cln_ID in
		''' OrganizationReadOnly.
		''' </summary>
		Private IDField As System.Guid
		''' <summary>
		''' InsertDt and ModifyDt are DateTime, not DateTimeOffset, so no offset travels with them,
		''' and an unset one reads as DateTime.MinValue.
		''' </summary>
		Private InsertDtField As System.DateTime
		Private InsertStfpIDField As System.Guid
		Private ModifyDtField As System.DateTime
		Private ModifyStfpIDField As System.Guid
		Private NameField As String
		Private OrganizationTypeCdField As String
		Private POBoxField As String
		Private StateField As String
		Private StatusField As String
		Private StreetAddrLine1Field As String
		Private StreetAddrLine2Field As String
		Private SuiteField As String
		Private WICUseCdField As String
		Private ZipCodeField As String
		Private ZipPlus4Field As String

		''' <summary>
		''' The data contract serializer does not run constructors or field initializers when it
		''' builds an object from incoming data. Setup placed here would apply only to objects
		''' created with New, not to deserialized ones.
		''' </summary>
		Public Sub New()
		End Sub

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property AttentionNm() As String
			Get
				Return Me.AttentionNmField
			End Get
			Set(value As String)
				Me.AttentionNmField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property BusinessAreaCode() As String
			Get
				Return Me.BusinessAreaCodeField
			End Get
			Set(value As String)
				Me.BusinessAreaCodeField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property BusinessPhoneExt() As String
			Get
				Return Me.BusinessPhoneExtField
			End Get
			Set(value As String)
				Me.BusinessPhoneExtField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property BusinessPhoneNr() As String
			Get
				Return Me.BusinessPhoneNrField
			End Get
			Set(value As String)
				Me.BusinessPhoneNrField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property City() As String
			Get
				Return Me.CityField
			End Get
			Set(value As String)
				Me.CityField = value
			End Set
		End Property

		''' <summary>
		''' The getter returns the stored array itself, and the setter keeps the caller's array
		''' without copying it. Changing an element through either reference therefore changes this
		''' object as well.
		''' </summary>
		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property ClinicOrganizationDeletedList() As ClinicOrganization()
			Get
				Return Me.ClinicOrganizationDeletedListField
			End Get
			Set(value As ClinicOrganization())
				Me.ClinicOrganizationDeletedListField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property ClinicOrganizationList() As ClinicOrganization()
			Get
				Return Me.ClinicOrganizationListField
			End Get
			Set(value As ClinicOrganization())
				Me.ClinicOrganizationListField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property CountyNm() As String
			Get
				Return Me.CountyNmField
			End Get
			Set(value As String)
				Me.CountyNmField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property EmailAddress() As String
			Get
				Return Me.EmailAddressField
			End Get
			Set(value As String)
				Me.EmailAddressField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property FaxAreaCode() As String
			Get
				Return Me.FaxAreaCodeField
			End Get
			Set(value As String)
				Me.FaxAreaCodeField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property FaxPhoneNumber() As String
			Get
				Return Me.FaxPhoneNumberField
			End Get
			Set(value As String)
				Me.FaxPhoneNumberField = value
			End Set
		End Property

		''' <summary>
		''' DataMember sets no Name, so each property name is also its serialized element name;
		''' renaming ID, for example, changes the element a peer must send.
		''' </summary>
		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property ID() As System.Guid
			Get
				Return Me.IDField
			End Get
			Set(value As System.Guid)
				Me.IDField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property InsertDt() As System.DateTime
			Get
				Return Me.InsertDtField
			End Get
			Set(value As System.DateTime)
				Me.InsertDtField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property InsertStfpID() As System.Guid
			Get
				Return Me.InsertStfpIDField
			End Get
			Set(value As System.Guid)
				Me.InsertStfpIDField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property ModifyDt() As System.DateTime
			Get
				Return Me.ModifyDtField
			End Get
			Set(value As System.DateTime)
				Me.ModifyDtField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property ModifyStfpID() As System.Guid
			Get
				Return Me.ModifyStfpIDField
			End Get
			Set(value As System.Guid)
				Me.ModifyStfpIDField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property Name() As String
			Get
				Return Me.NameField
			End Get
			Set(value As String)
				Me.NameField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property OrganizationTypeCd() As String
			Get
				Return Me.OrganizationTypeCdField
			End Get
			Set(value As String)
				Me.OrganizationTypeCdField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property POBox() As String
			Get
				Return Me.POBoxField
			End Get
			Set(value As String)
				Me.POBoxField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property State() As String
			Get
				Return Me.StateField
			End Get
			Set(value As String)
				Me.StateField = value
			End Set
		End Property

		''' <summary>
		''' Status, OrganizationTypeCd and WICUseCd are free strings, and this class enforces no
		''' list of allowed codes for them.
		''' </summary>
		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property Status() As String
			Get
				Return Me.StatusField
			End Get
			Set(value As String)
				Me.StatusField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property StreetAddrLine1() As String
			Get
				Return Me.StreetAddrLine1Field
			End Get
			Set(value As String)
				Me.StreetAddrLine1Field = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property StreetAddrLine2() As String
			Get
				Return Me.StreetAddrLine2Field
			End Get
			Set(value As String)
				Me.StreetAddrLine2Field = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property Suite() As String
			Get
				Return Me.SuiteField
			End Get
			Set(value As String)
				Me.SuiteField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property WICUseCd() As String
			Get
				Return Me.WICUseCdField
			End Get
			Set(value As String)
				Me.WICUseCdField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property ZipCode() As String
			Get
				Return Me.ZipCodeField
			End Get
			Set(value As String)
				Me.ZipCodeField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property ZipPlus4() As String
			Get
				Return Me.ZipPlus4Field
			End Get
			Set(value As String)
				Me.ZipPlus4Field = value
			End Set
		End Property

	End Class

	''' <summary>
	''' Holds one link record with Cln_ID and Org_ID as plain Guids, plus insert audit values only;
	''' unlike Organization it has no modify fields. Nothing in this class ties Org_ID to the ID of
	''' the Organization whose arrays hold the record.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	<System.Runtime.Serialization.DataContractAttribute(Name:="ClinicOrganization", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
	Public Class ClinicOrganization
		Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

		Private Cln_IDField As System.Guid
		Private IDField As System.Guid
		Private InsertDtField As System.DateTime
		Private InsertStfpIDField As System.Guid
		Private Org_IDField As System.Guid

		Public Sub New()
		End Sub

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property Cln_ID() As System.Guid
			Get
				Return Me.Cln_IDField
			End Get
			Set(value As System.Guid)
				Me.Cln_IDField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property ID() As System.Guid
			Get
				Return Me.IDField
			End Get
			Set(value As System.Guid)
				Me.IDField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property InsertDt() As System.DateTime
			Get
				Return Me.InsertDtField
			End Get
			Set(value As System.DateTime)
				Me.InsertDtField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property InsertStfpID() As System.Guid
			Get
				Return Me.InsertStfpIDField
			End Get
			Set(value As System.Guid)
				Me.InsertStfpIDField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property Org_ID() As System.Guid
			Get
				Return Me.Org_IDField
			End Get
			Set(value As System.Guid)
				Me.Org_IDField = value
			End Set
		End Property

	End Class

	''' <summary>
	''' A narrower contract holding ID, Name, three code strings and Cln_ID. Every setter is public
	''' despite the class name, so any property can still be written after the object is received.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	<System.Runtime.Serialization.DataContractAttribute(Name:="OrganizationReadOnly", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
	Public Class OrganizationReadOnly
		Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

		''' <summary>
		''' Cln_ID is Nullable(Of Guid), so it can be absent (HasValue False), whereas
		''' ClinicOrganization.Cln_ID is a plain Guid. Callers must test HasValue before reading
		''' Value, which throws InvalidOperationException when no value is present.
		''' </summary>
		Private Cln_IDField As System.Nullable(Of System.Guid)
		Private IDField As System.Guid
		Private NameField As String
		Private OrganizationTypeCdField As String
		Private StatusField As String
		Private WICUseCdField As String

		Public Sub New()
		End Sub

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property Cln_ID() As System.Nullable(Of System.Guid)
			Get
				Return Me.Cln_IDField
			End Get
			Set(value As System.Nullable(Of System.Guid))
				Me.Cln_IDField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property ID() As System.Guid
			Get
				Return Me.IDField
			End Get
			Set(value As System.Guid)
				Me.IDField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property Name() As String
			Get
				Return Me.NameField
			End Get
			Set(value As String)
				Me.NameField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property OrganizationTypeCd() As String
			Get
				Return Me.OrganizationTypeCdField
			End Get
			Set(value As String)
				Me.OrganizationTypeCdField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property Status() As String
			Get
				Return Me.StatusField
			End Get
			Set(value As String)
				Me.StatusField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property WICUseCd() As String
			Get
				Return Me.WICUseCdField
			End Get
			Set(value As String)
				Me.WICUseCdField = value
			End Set
		End Property

	End Class

End Namespace
