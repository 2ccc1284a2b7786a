' Carries one document-type record between service and client as a data contract; the
' DataContractSerializer writes and reads each DataMember property by its own name, under the
' contract name and namespace set on the class. Renaming any of them breaks exchange with peers
' built on the old names.
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects
<DebuggerStepThrough()>
<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
<DataContract(Name:="BFPCDocType", namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
Public Class BFPCDocType
    Inherits WICBusinessObject

    <DataMember()>
    Public Property ID As System.Guid

    <DataMember()>
    Public Property Name As String

    <DataMember()>
    Public Property DocTypeCd As String

    <DataMember()>
    Public Property YieldReferralIn As Boolean

    ''' <summary>
    ''' A Byte, so the display sequence must stay within 0 to 255; a larger value will not fit this
    ''' property.
    ''' </summary>
    <DataMember()>
    Public Property DisplaySeqNr As System.Byte

    <DataMember()>
    Public Property InsertDt As System.DateTime

    <DataMember()>
    Public Property InsertStfpID As System.Guid

    <DataMember()>
    Public Property ModifyDt As System.DateTime

    <DataMember()>
    Public Property ModifyStfpID As System.Guid

    <DataMember()>
    Public Property Status As String

End Class
End Namespace
