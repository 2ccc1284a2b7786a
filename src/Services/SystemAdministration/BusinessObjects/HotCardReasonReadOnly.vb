' Carries a read-only hot-card reason, with a code, a name, a permanence flag and a status, as a
' data contract exchanged under the name and namespace on the class.
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects
<DebuggerStepThrough()>
<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
<DataContract(Name:="HotCardReasonReadOnly", namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
Public Class HotCardReasonReadOnly
    Inherits WICBusinessObject

    <DataMember()>
    Public Property HotCardReasonCd As String

    <DataMember()>
    Public Property ID As System.Guid

    <DataMember()>
    Public Property Name As String

    ''' <summary>
    ''' A Boolean data member that reads back as False when its element is missing from the incoming
    ''' data.
    ''' </summary>
    <DataMember()>
    Public Property PermanentIn As Boolean

    <DataMember()>
    Public Property Status As String

End Class

End Namespace
