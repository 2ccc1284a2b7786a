' Defines data contracts for surveys with nested questions and answers, signature pad prompts,
' participant risk codes with their priorities, and program types. Parent objects hold their
' children as pairs of arrays, a current list and a deleted list, giving two trees: SurveyReadonly
' over QuestionReadonly over AnswerReadonly, and ParticipantRiskCode over
' ParticipantRiskCodePriority. Each property is a plain accessor over one private field. Where a
' moment is kept in several forms, each form is stored on its own and none is computed from
' another. Contract names, namespaces and property names set the serialized form and must match
' what the peer sends and expects.
Namespace Services.SystemAdministration.BusinessObjects

	''' <summary>
	''' Stepping in the debugger skips these accessors; the attribute has no effect on serialization
	''' or on runtime behaviour.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	<System.Runtime.Serialization.DataContractAttribute(Name:="SurveyReadonly", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
	Public Class SurveyReadonly
		Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

		''' <summary>
		''' BeginDt, BeginDtAsSaved and BeginDtDate are three independent fields, and setting one
		''' does not touch the other two, so whoever fills this object must set each form it needs.
		''' All three are nullable, so a survey can carry no begin date at all.
		''' </summary>
		Private BeginDtField As System.Nullable(Of System.DateTimeOffset)
		Private BeginDtAsSavedField As System.Nullable(Of System.DateTimeOffset)
		Private BeginDtDateField As System.Nullable(Of System.DateTime)
		''' <summary>
		''' Cln_ID and LA_ID are both nullable, so a survey may carry either, both or neither; test
		''' HasValue before reading Value.
		''' </summary>
		Private Cln_IDField As System.Nullable(Of System.Guid)
		Private EndDtField As System.Nullable(Of System.DateTimeOffset)
		Private EndDtAsSavedField As System.Nullable(Of System.DateTimeOffset)
		Private EndDtDateField As System.Nullable(Of System.DateTime)
		Private IDField As System.Guid
		Private LA_IDField As System.Nullable(Of System.Guid)
		''' <summary>
		''' Removed questions ride in this separate array beside QuestionReadonlyList. Both arrays
		''' are Nothing until set, so an object received without them must be checked before
		''' enumeration.
		''' </summary>
		Private QuestionReadonlyDeletedListField() As QuestionReadonly
		Private QuestionReadonlyListField() As QuestionReadonly
		Private StatusField As String
		Private TitleDcField As String

		''' <summary>
		''' Deserialization bypasses this constructor, so any defaults added here would be missing
		''' on objects read from the wire.
		''' </summary>
		Public Sub New()
		End Sub

		''' <summary>
		''' DateTimeOffset equality compares the UTC instant: 10:00 at offset +02:00 equals 08:00 at
		''' offset +00:00. Keep this in mind when comparing BeginDt with EndDt, or with values from
		''' the AsSaved forms.
		''' </summary>
		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property BeginDt() As System.Nullable(Of System.DateTimeOffset)
			Get
				Return Me.BeginDtField
			End Get
			Set(value As System.Nullable(Of System.DateTimeOffset))
				Me.BeginDtField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property BeginDtAsSaved() As System.Nullable(Of System.DateTimeOffset)
			Get
				Return Me.BeginDtAsSavedField
			End Get
			Set(value As System.Nullable(Of System.DateTimeOffset))
				Me.BeginDtAsSavedField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property BeginDtDate() As System.Nullable(Of System.DateTime)
			Get
				Return Me.BeginDtDateField
			End Get
			Set(value As System.Nullable(Of System.DateTime))
				Me.BeginDtDateField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property Cln_ID() As System.Nullable(Of System.Guid)
			Get
				Return Me.Cln_IDField
			End Get
			Set(value As System.Nullable(Of System.Guid))
				Me.Cln_IDField = value
			End Set
		End Property

		''' <summary>
		''' No check here keeps EndDt at or after BeginDt. For example, a BeginDt of 10:00 and an
		''' EndDt of 09:00 on the same day are both accepted as stored.
		''' </summary>
		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property EndDt() As System.Nullable(Of System.DateTimeOffset)
			Get
				Return Me.EndDtField
			End Get
			Set(value As System.Nullable(Of System.DateTimeOffset))
				Me.EndDtField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property EndDtAsSaved() As System.Nullable(Of System.DateTimeOffset)
			Get
				Return Me.EndDtAsSavedField
			End Get
			Set(value As System.Nullable(Of System.DateTimeOffset))
				Me.EndDtAsSavedField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property EndDtDate() As System.Nullable(Of System.DateTime)
			Get
				Return Me.EndDtDateField
			End Get
			Set(value As System.Nullable(Of System.DateTime))
				Me.EndDtDateField = value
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
		Public Property LA_ID() As System.Nullable(Of System.Guid)
			Get
				Return Me.LA_IDField
			End Get
			Set(value As System.Nullable(Of System.Guid))
				Me.LA_IDField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property QuestionReadonlyDeletedList() As QuestionReadonly()
			Get
				Return Me.QuestionReadonlyDeletedListField
			End Get
			Set(value As QuestionReadonly())
				Me.QuestionReadonlyDeletedListField = value
			End Set
		End Property

		''' <summary>
		''' The array reference is handed out and stored as is, so sorting or editing the returned
		''' array reorders or changes the questions held by this survey.
		''' </summary>
		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property QuestionReadonlyList() As QuestionReadonly()
			Get
				Return Me.QuestionReadonlyListField
			End Get
			Set(value As QuestionReadonly())
				Me.QuestionReadonlyListField = value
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
		Public Property TitleDc() As String
			Get
				Return Me.TitleDcField
			End Get
			Set(value As String)
				Me.TitleDcField = value
			End Set
		End Property

	End Class

	''' <summary>
	''' Sur_ID is a plain Guid, and nothing here checks it against the ID of the SurveyReadonly
	''' whose list holds this question. Answers live in AnswerReadonlyList, with removed ones kept
	''' apart in AnswerReadonlyDeletedList.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	<System.Runtime.Serialization.DataContractAttribute(Name:="QuestionReadonly", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
	Public Class QuestionReadonly
		Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

		Private AnswerReadonlyDeletedListField() As AnswerReadonly
		Private AnswerReadonlyListField() As AnswerReadonly
		Private DescriptionField As String
		Private IDField As System.Guid
		''' <summary>
		''' QuestionNr is a Short, with range -32768 to 32767. Nothing here keeps the numbers unique
		''' or contiguous within one survey's list, so any display order comes from the caller
		''' sorting on it.
		''' </summary>
		Private QuestionNrField As Short
		''' <summary>
		''' Nullable Boolean gives three states: True, False and no value. In a VB If test an empty
		''' value behaves like False, so the two cases merge unless HasValue is checked first.
		''' </summary>
		Private SingleAnsInField As System.Nullable(Of Boolean)
		Private StatusField As String
		Private Sur_IDField As System.Guid

		Public Sub New()
		End Sub

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property AnswerReadonlyDeletedList() As AnswerReadonly()
			Get
				Return Me.AnswerReadonlyDeletedListField
			End Get
			Set(value As AnswerReadonly())
				Me.AnswerReadonlyDeletedListField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property AnswerReadonlyList() As AnswerReadonly()
			Get
				Return Me.AnswerReadonlyListField
			End Get
			Set(value As AnswerReadonly())
				Me.AnswerReadonlyListField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property Description() As String
			Get
				Return Me.DescriptionField
			End Get
			Set(value As String)
				Me.DescriptionField = value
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
		Public Property QuestionNr() As Short
			Get
				Return Me.QuestionNrField
			End Get
			Set(value As Short)
				Me.QuestionNrField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property SingleAnsIn() As System.Nullable(Of Boolean)
			Get
				Return Me.SingleAnsInField
			End Get
			Set(value As System.Nullable(Of Boolean))
				Me.SingleAnsInField = value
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
		Public Property Sur_ID() As System.Guid
			Get
				Return Me.Sur_IDField
			End Get
			Set(value As System.Guid)
				Me.Sur_IDField = value
			End Set
		End Property

	End Class

	''' <summary>
	''' Qst_ID is a plain Guid, not checked against the QuestionReadonly that lists this answer.
	''' Status is a free string with no code list enforced here.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	<System.Runtime.Serialization.DataContractAttribute(Name:="AnswerReadonly", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
	Public Class AnswerReadonly
		Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

		Private AnswerDcField As String
		''' <summary>
		''' AnswerNr is a Short like QuestionNr. Duplicate or missing numbers among one question's
		''' answers are accepted without error.
		''' </summary>
		Private AnswerNrField As Short
		Private IDField As System.Guid
		Private Qst_IDField As System.Guid
		Private StatusField As String

		Public Sub New()
		End Sub

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property AnswerDc() As String
			Get
				Return Me.AnswerDcField
			End Get
			Set(value As String)
				Me.AnswerDcField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property AnswerNr() As Short
			Get
				Return Me.AnswerNrField
			End Get
			Set(value As Short)
				Me.AnswerNrField = value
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
		Public Property Qst_ID() As System.Guid
			Get
				Return Me.Qst_IDField
			End Get
			Set(value As System.Guid)
				Me.Qst_IDField = value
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

	End Class

	''' <summary>
	''' Holds a prompt's display text with effective, end and recorded moments in three forms each,
	''' plus audit values and two code strings.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	<System.Runtime.Serialization.DataContractAttribute(Name:="SignaturePadPrompt", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
	Public Class SignaturePadPrompt
		Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

		Private DisplayTextField As String
		''' <summary>
		''' EffectiveDt and RecordedDt, with their AsSaved and Date forms, are non-nullable. An
		''' unset one holds DateTimeOffset.MinValue or DateTime.MinValue rather than Nothing, so
		''' emptiness cannot be detected by a null test.
		''' </summary>
		Private EffectiveDtField As System.DateTimeOffset
		Private EffectiveDtAsSavedField As System.DateTimeOffset
		Private EffectiveDtDateField As System.DateTime
		''' <summary>
		''' The three EndDt forms are nullable, so a prompt can carry no end moment at all. As with
		''' the survey dates, each form is set separately and the forms can disagree.
		''' </summary>
		Private EndDtField As System.Nullable(Of System.DateTimeOffset)
		Private EndDtAsSavedField As System.Nullable(Of System.DateTimeOffset)
		Private EndDtDateField As System.Nullable(Of System.DateTime)
		Private IDField As System.Guid
		''' <summary>
		''' Audit dates here are DateTime while the prompt's own moments are DateTimeOffset, so
		''' mixing the two in comparisons needs an explicit conversion.
		''' </summary>
		Private InsertDtField As System.DateTime
		Private InsertStfpIDField As System.Guid
		Private ModifyDtField As System.DateTime
		Private ModifyStfpIDField As System.Guid
		''' <summary>
		''' OutputLanguageCd and SignatureTypeCd are unchecked strings; any text, including Nothing,
		''' is stored as given.
		''' </summary>
		Private OutputLanguageCdField As String
		Private RecordedDtField As System.DateTimeOffset
		Private RecordedDtAsSavedField As System.DateTimeOffset
		Private RecordedDtDateField As System.DateTime
		Private SignatureTypeCdField As String

		Public Sub New()
		End Sub

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property DisplayText() As String
			Get
				Return Me.DisplayTextField
			End Get
			Set(value As String)
				Me.DisplayTextField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property EffectiveDt() As System.DateTimeOffset
			Get
				Return Me.EffectiveDtField
			End Get
			Set(value As System.DateTimeOffset)
				Me.EffectiveDtField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property EffectiveDtAsSaved() As System.DateTimeOffset
			Get
				Return Me.EffectiveDtAsSavedField
			End Get
			Set(value As System.DateTimeOffset)
				Me.EffectiveDtAsSavedField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property EffectiveDtDate() As System.DateTime
			Get
				Return Me.EffectiveDtDateField
			End Get
			Set(value As System.DateTime)
				Me.EffectiveDtDateField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property EndDt() As System.Nullable(Of System.DateTimeOffset)
			Get
				Return Me.EndDtField
			End Get
			Set(value As System.Nullable(Of System.DateTimeOffset))
				Me.EndDtField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property EndDtAsSaved() As System.Nullable(Of System.DateTimeOffset)
			Get
				Return Me.EndDtAsSavedField
			End Get
			Set(value As System.Nullable(Of System.DateTimeOffset))
				Me.EndDtAsSavedField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property EndDtDate() As System.Nullable(Of System.DateTime)
			Get
				Return Me.EndDtDateField
			End Get
			Set(value As System.Nullable(Of System.DateTime))
				Me.EndDtDateField = value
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
		Public Property OutputLanguageCd() As String
			Get
				Return Me.OutputLanguageCdField
			End Get
			Set(value As String)
				Me.OutputLanguageCdField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property RecordedDt() As System.DateTimeOffset
			Get
				Return Me.RecordedDtField
			End Get
			Set(value As System.DateTimeOffset)
				Me.RecordedDtField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property RecordedDtAsSaved() As System.DateTimeOffset
			Get
				Return Me.RecordedDtAsSavedField
			End Get
			Set(value As System.DateTimeOffset)
				Me.RecordedDtAsSavedField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property RecordedDtDate() As System.DateTime
			Get
				Return Me.RecordedDtDateField
			End Get
			Set(value As System.DateTime)
				Me.RecordedDtDateField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property SignatureTypeCd() As String
			Get
				Return Me.SignatureTypeCdField
			End Get
			Set(value As String)
				Me.SignatureTypeCdField = value
			End Set
		End Property

	End Class

	<System.Diagnostics.DebuggerStepThrough()> _
	<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	<System.Runtime.Serialization.DataContractAttribute(Name:="ParticipantRiskCode", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
	Public Class ParticipantRiskCode
		Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

		''' <summary>
		''' CanEditIn is a plain Boolean, so an object built without it reads False; there is no
		''' "not set" state, unlike the nullable flags elsewhere in this file.
		''' </summary>
		Private CanEditInField As Boolean
		''' <summary>
		''' DisplaySeqNr is a Byte, 0 to 255. In VB, converting 256 to Byte raises OverflowException
		''' under default overflow checking, so a sequence value beyond 255 cannot be stored.
		''' </summary>
		Private DisplaySeqNrField As Byte
		Private IDField As System.Guid
		Private InsertDtField As System.DateTime
		Private InsertStfpIDField As System.Guid
		Private ModifyDtField As System.DateTime
		Private ModifyStfpIDField As System.Guid
		Private NameField As String
		''' <summary>
		''' ParticipantRiskCd is placed before ParticipantRiskCodePriorityDeletedList because 'd'
		''' sorts before 'o' in ordinal order. That is also the order the serializer writes these
		''' members, since no Order is set.
		''' </summary>
		Private ParticipantRiskCdField As String
		''' <summary>
		''' Priorities removed from this risk code travel apart from
		''' ParticipantRiskCodePriorityList. Both arrays are shared by reference with whoever set or
		''' read them.
		''' </summary>
		Private ParticipantRiskCodePriorityDeletedListField() As ParticipantRiskCodePriority
		Private ParticipantRiskCodePriorityListField() As ParticipantRiskCodePriority
		Private StatusField As String

		Public Sub New()
		End Sub

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property CanEditIn() As Boolean
			Get
				Return Me.CanEditInField
			End Get
			Set(value As Boolean)
				Me.CanEditInField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property DisplaySeqNr() As Byte
			Get
				Return Me.DisplaySeqNrField
			End Get
			Set(value As Byte)
				Me.DisplaySeqNrField = value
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
		Public Property ParticipantRiskCd() As String
			Get
				Return Me.ParticipantRiskCdField
			End Get
			Set(value As String)
				Me.ParticipantRiskCdField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property ParticipantRiskCodePriorityDeletedList() As ParticipantRiskCodePriority()
			Get
				Return Me.ParticipantRiskCodePriorityDeletedListField
			End Get
			Set(value As ParticipantRiskCodePriority())
				Me.ParticipantRiskCodePriorityDeletedListField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property ParticipantRiskCodePriorityList() As ParticipantRiskCodePriority()
			Get
				Return Me.ParticipantRiskCodePriorityListField
			End Get
			Set(value As ParticipantRiskCodePriority())
				Me.ParticipantRiskCodePriorityListField = value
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

	End Class

	''' <summary>
	''' One priority entry under a risk code, with PRC_ID as a plain Guid that is not checked
	''' against the owning ParticipantRiskCode's ID.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	<System.Runtime.Serialization.DataContractAttribute(Name:="ParticipantRiskCodePriority", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
	Public Class ParticipantRiskCodePriority
		Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

		''' <summary>
		''' HighRiskIn is a non-nullable Boolean, so an unset entry reads as False.
		''' </summary>
		Private HighRiskInField As Boolean
		Private IDField As System.Guid
		Private InsertDtField As System.DateTime
		Private InsertStfpIDField As System.Guid
		Private ModifyDtField As System.DateTime
		Private ModifyStfpIDField As System.Guid
		''' <summary>
		''' PRC_ID sits before ParticipantTypeCd because ordinal comparison puts uppercase R (82)
		''' ahead of lowercase a (97). The serializer's default member order follows the same
		''' comparison, so a new member's wire position depends on this case-sensitive ordering.
		''' </summary>
		Private PRC_IDField As System.Guid
		Private ParticipantTypeCdField As String
		''' <summary>
		''' RiskPrtyNr is a Byte, 0 to 255. Nothing here keeps priorities unique per
		''' ParticipantTypeCd or orders the list by them.
		''' </summary>
		Private RiskPrtyNrField As Byte
		Private StatusField As String

		Public Sub New()
		End Sub

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property HighRiskIn() As Boolean
			Get
				Return Me.HighRiskInField
			End Get
			Set(value As Boolean)
				Me.HighRiskInField = value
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
		Public Property PRC_ID() As System.Guid
			Get
				Return Me.PRC_IDField
			End Get
			Set(value As System.Guid)
				Me.PRC_IDField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property ParticipantTypeCd() As String
			Get
				Return Me.ParticipantTypeCdField
			End Get
			Set(value As String)
				Me.ParticipantTypeCdField = value
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property RiskPrtyNr() As Byte
			Get
				Return Me.RiskPrtyNrField
			End Get
			Set(value As Byte)
				Me.RiskPrtyNrField = value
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

	End Class

	''' <summary>
	''' Describes one program type with a display sequence, name, status, audit values and an
	''' optional nutrition flag.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	<System.Runtime.Serialization.DataContractAttribute(Name:="ProgramType", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
	Public Class ProgramType
		Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

		''' <summary>
		''' DisplaySeqNr has the same 0 to 255 Byte limit as in ParticipantRiskCode, and no
		''' uniqueness is enforced across program types.
		''' </summary>
		Private DisplaySeqNrField As Byte
		Private IDField As System.Guid
		Private InsertDtField As System.DateTime
		Private InsertStfpIDField As System.Guid
		Private ModifyDtField As System.DateTime
		Private ModifyStfpIDField As System.Guid
		Private NameField As String
		''' <summary>
		''' NutritionIn is Nullable(Of Boolean), unlike the plain Boolean flags in the risk code
		''' classes, so a program type can leave it unset. Code that needs a definite answer must
		''' handle the empty case explicitly.
		''' </summary>
		Private NutritionInField As System.Nullable(Of Boolean)
		Private StatusField As String

		Public Sub New()
		End Sub

		<System.Runtime.Serialization.DataMemberAttribute()> _
		Public Property DisplaySeqNr() As Byte
			Get
				Return Me.DisplaySeqNrField
			End Get
			Set(value As Byte)
				Me.DisplaySeqNrField = value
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
		Public Property NutritionIn() As System.Nullable(Of Boolean)
			Get
				Return Me.NutritionInField
			End Get
			Set(value As System.Nullable(Of Boolean))
				Me.NutritionInField = value
			End Set
		End Property

		''' <summary>
		''' As in the other classes here, Status is a free string. Any filtering by status, for
		''' example to active entries, must be done by the code that consumes these objects.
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

	End Class

End Namespace
