' Carries a read-only county record, with two numbers, a name, a status and a State_ID link, as a
' data contract keyed by the name and namespace on the class.
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects
<DebuggerStepThrough()>
<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
<DataContract(Name:="CountyReadOnly", namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
Public Class CountyReadOnly
    Inherits WICBusinessObject

    ''' <summary>
    ''' Nullable, unlike County_Post_Num, which always carries a number and keeps 0 when its element
    ''' is missing from the incoming data.
    ''' </summary>
    <DataMember()>
    Public Property County_Loc_Num As Integer?

    <DataMember()>
    Public Property County_Post_Num As Integer

    <DataMember()>
    Public Property ID As System.Guid

    <DataMember()>
    Public Property Name As String

    <DataMember()>
    Public Property State_ID As System.Guid

    <DataMember()>
    Public Property Status As String

End Class

End Namespace
