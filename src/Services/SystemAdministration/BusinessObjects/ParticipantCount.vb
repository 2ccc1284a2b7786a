' Pairs a BFPC_ID with an optional count in one data contract, so the count can cross the service
' boundary under the name and namespace set on the class.
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects
''' <summary>
''' The ParticipantCount business object.
''' </summary>
<DebuggerStepThrough()>
<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
<DataContract(Name:="ParticipantCount", namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
Public Class ParticipantCount
    Inherits WICBusinessObject

    <DataMember()>
    Public Property BFPC_ID As System.Guid

    ''' <summary>
    ''' Nullable, so a count that is Nothing stays distinct from a real count of 0.
    ''' </summary>
    <DataMember()>
    Public Property ParticipantCountMember As Integer?

End Class
End Namespace
