' Carries a read-only record of name parts, a status and two optional Guid links as a data
' contract, matched with peers by the contract name and namespace on the class.
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects
<DebuggerStepThrough()>
<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
<DataContract(Name:="BFPCReadonly", namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
Public Class BFPCReadonly
    Inherits WICBusinessObject

    ''' <summary>
    ''' Nullable, so an unset link serializes as nil and reads back as Nothing instead of
    ''' Guid.Empty; LA_ID below behaves the same way.
    ''' </summary>
    <DataMember()>
    Public Property Cln_ID As System.Guid?

    <DataMember()>
    Public Property FirstName As String

    <DataMember()>
    Public Property ID As System.Guid

    <DataMember()>
    Public Property LA_ID As System.Guid?

    <DataMember()>
    Public Property LastName As String

    <DataMember()>
    Public Property LastNameSuffix As String

    <DataMember()>
    Public Property MiddleInitial As String

    <DataMember()>
    Public Property Status As String

End Class

End Namespace
