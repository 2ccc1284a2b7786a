Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects

''' <summary>
''' A nutrition education topic in NETopicPamphletsDatasetEntity.
''' </summary>
<DebuggerStepThrough()>
<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
<DataContract(Name:="NETopicNutritionEducationTopic", namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
Public Class NETopicNutritionEducationTopic
    Inherits WICBusinessObject
End Class

''' <summary>
''' A topic pamphlet in NETopicPamphletsDatasetEntity.
''' </summary>
<DebuggerStepThrough()>
<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
<DataContract(Name:="NETopicPamphlet", namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
Public Class NETopicPamphlet
    Inherits WICBusinessObject
End Class

''' <summary>
''' A read-only nutrition education topic in NutritionEducationTopicsDatasetEntity.
''' </summary>
<DebuggerStepThrough()>
<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
<DataContract(Name:="NutritionEducationTopicReadOnly", namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
Public Class NutritionEducationTopicReadOnly
    Inherits WICBusinessObject
End Class

''' <summary>
''' A read-only nutrition education sub-topic.
''' </summary>
<DebuggerStepThrough()>
<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
<DataContract(Name:="NutritionEducationSubTopicReadOnly", namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
Public Class NutritionEducationSubTopicReadOnly
    Inherits WICBusinessObject
End Class

''' <summary>
''' A read-only nutrition education counseling point.
''' </summary>
<DebuggerStepThrough()>
<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
<DataContract(Name:="NutritionEducationCounselingPointReadOnly", namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
Public Class NutritionEducationCounselingPointReadOnly
    Inherits WICBusinessObject
End Class

''' <summary>
''' A read-only nutrition education pamphlet.
''' </summary>
<DebuggerStepThrough()>
<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
<DataContract(Name:="NutritionEducationPamphletReadOnly", namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
Public Class NutritionEducationPamphletReadOnly
    Inherits WICBusinessObject
End Class

''' <summary>
''' A read-only pamphlet item in NutritionEducationTopicsDatasetEntity.
''' </summary>
<DebuggerStepThrough()>
<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
<DataContract(Name:="PamphletItemsReadOnly", namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
Public Class PamphletItemsReadOnly
    Inherits WICBusinessObject
End Class

End Namespace
