' Carries one interview-starter text, keyed by two codes and with insert and modify audit fields,
' as a data contract exchanged under the name and namespace on the class.
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects
<DebuggerStepThrough()>
<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
<DataContract(Name:="InterviewStarter", namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
Public Class InterviewStarter
    Inherits WICBusinessObject

    <DataMember()>
    Public Property ID As System.Guid

    ''' <summary>
    ''' DateTime carries no UTC offset, unlike the DateTimeOffset values elsewhere in this
    ''' namespace, so the zone these audit times are in depends on whoever sets them.
    ''' </summary>
    <DataMember()>
    Public Property InsertDt As System.DateTime

    <DataMember()>
    Public Property InsertStfpID As System.Guid

    <DataMember()>
    Public Property ModifyDt As System.DateTime

    <DataMember()>
    Public Property ModifyStfpID As System.Guid

    <DataMember()>
    Public Property PartTypeCd As String

    <DataMember()>
    Public Property SectionCd As String

    <DataMember()>
    Public Property StarterText As String

End Class

End Namespace
