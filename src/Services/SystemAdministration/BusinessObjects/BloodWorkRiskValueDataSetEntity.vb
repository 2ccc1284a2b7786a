Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects

    ''' <summary>
    ''' The blood work risk values sent to the client. Name and Namespace must stay identical to the
    ''' service's contract.
    ''' </summary>
    <DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     DataContract(Name:="BloodWorkRiskValueDataSetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class BloodWorkRiskValueDataSetEntity
        Implements IExtensibleDataObject

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData

        <DataMember()> Public Property BloodRiskValueDeletedList() As BloodRiskValue()

        <DataMember()> Public Property BloodRiskValueList() As BloodRiskValue()

        <DataMember()> Public Property Disconnected() As Boolean

        <DataMember()> Public Property SessionID() As System.Guid

    End Class

    ''' <summary>
    ''' A blood work risk value.
    ''' </summary>
    <DebuggerStepThrough()>
    <System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
    <DataContract(Name:="BloodRiskValue", namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class BloodRiskValue
        Inherits WICBusinessObject
    End Class
End Namespace
