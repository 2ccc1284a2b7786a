' Defines four serializable record types that nest into a tree. A StateRx holds arrays of
' SRxContents, each SRxContents holds arrays of StateFI, and each StateFI holds arrays of
' SFIContents. Every level carries a current array and a deleted array of the same child type. All
' four types have an ID Guid, an InsertDt and an InsertStfpID, and the two content types also
' carry Guid keys named after other types' IDs. Nothing here fills in those keys or checks that
' they match the enclosing object, so whoever builds or edits the tree must set them. Serializing
' a StateRx writes the whole tree reachable through its arrays.
Imports System
Imports System.Runtime
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects
    
    ''' <summary>
    ''' Root of the tree. Any data members of the WICBusinessObject base are written before this
    ''' class's own members, which follow in order of their names.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="StateRx", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration." & _
        "BusinessObjects")>  _
    Public Class StateRx
        Inherits WICBusinessObject
        
        ''' <summary>
        ''' ID, InsertDt and InsertStfpID are value types. An object never assigned them holds
        ''' Guid.Empty and the minimum Date rather than Nothing, so a receiver cannot detect an
        ''' unset stamp by checking for Nothing.
        ''' </summary>
        Private IDField As System.Guid
        
        Private InsertDtField As Date
        
        Private InsertStfpIDField As System.Guid
        
        ''' <summary>
        ''' Two arrays of the same child type travel side by side. The code stores them separately
        ''' and does not stop one child object from appearing in both, or in neither.
        ''' </summary>
        Private SRxContentsDeletedListField() As SRxContents
        
        Private SRxContentsListField() As SRxContents
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set
                Me.InsertDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set
                Me.InsertStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRxContentsDeletedList() As SRxContents()
            Get
                ' Both arrays are exposed by reference, and either may be Nothing or empty.
                ' Nothing is serialized as a nil element, and an empty array as an element with no
                ' children.
                Return Me.SRxContentsDeletedListField
            End Get
            Set
                Me.SRxContentsDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRxContentsList() As SRxContents()
            Get
                Return Me.SRxContentsListField
            End Get
            Set
                Me.SRxContentsListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Middle level of the tree. It holds SRx_ID and SFI_ID keys as well as full arrays of StateFI
    ''' objects, so a link can exist both as a key and as nested objects. Nothing in this class
    ''' keeps the two in step.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SRxContents", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration." & _
        "BusinessObjects")>  _
    Public Class SRxContents
        Inherits WICBusinessObject
        
        ''' <summary>
        ''' FISeqNr is a Byte, so only 0 to 255 fit. Converting 256 with CByte throws
        ''' OverflowException, and a larger number in an incoming message makes deserialization fail
        ''' rather than wrap to 0.
        ''' </summary>
        Private FISeqNrField As Byte
        
        Private IDField As System.Guid
        
        Private InsertDtField As Date
        
        Private InsertStfpIDField As System.Guid
        
        Private SFI_IDField As System.Guid
        
        ''' <summary>
        ''' SRx_ID is a plain Guid, so a child never linked reads as Guid.Empty. It is not checked
        ''' against the enclosing StateRx.ID.
        ''' </summary>
        Private SRx_IDField As System.Guid
        
        Private StateFIDeletedListField() As StateFI
        
        Private StateFIListField() As StateFI
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FISeqNr() As Byte
            Get
                Return Me.FISeqNrField
            End Get
            Set
                Me.FISeqNrField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set
                Me.InsertDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set
                Me.InsertStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SFI_ID() As System.Guid
            Get
                Return Me.SFI_IDField
            End Get
            Set
                Me.SFI_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRx_ID() As System.Guid
            Get
                Return Me.SRx_IDField
            End Get
            Set
                Me.SRx_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StateFIDeletedList() As StateFI()
            Get
                Return Me.StateFIDeletedListField
            End Get
            Set
                Me.StateFIDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StateFIList() As StateFI()
            Get
                Return Me.StateFIListField
            End Get
            Set
                Me.StateFIListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Third level of the tree, holding the SFIContents leaves in a current array and a deleted
    ''' array, like the levels above.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="StateFI", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration." & _
        "BusinessObjects")>  _
    Public Class StateFI
        Inherits WICBusinessObject
        
        Private IDField As System.Guid
        
        Private InsertDtField As Date
        
        Private InsertStfpIDField As System.Guid
        
        ''' <summary>
        ''' ReportingFINr is an Integer without a Nullable wrapper, so an unset value serializes as
        ''' 0 and looks the same as a real 0.
        ''' </summary>
        Private ReportingFINrField As Integer
        
        Private SFIContentsDeletedListField() As SFIContents
        
        Private SFIContentsListField() As SFIContents
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set
                Me.InsertDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set
                Me.InsertStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReportingFINr() As Integer
            Get
                Return Me.ReportingFINrField
            End Get
            Set
                Me.ReportingFINrField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SFIContentsDeletedList() As SFIContents()
            Get
                Return Me.SFIContentsDeletedListField
            End Get
            Set
                Me.SFIContentsDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SFIContentsList() As SFIContents()
            Get
                Return Me.SFIContentsListField
            End Get
            Set
                Me.SFIContentsListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Leaf of the tree. It has no child arrays, only its keys, the ItemQt quantity and the insert
    ''' stamps.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SFIContents", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration." & _
        "BusinessObjects")>  _
    Public Class SFIContents
        Inherits WICBusinessObject
        
        Private IDField As System.Guid
        
        Private InsertDtField As Date
        
        Private InsertStfpIDField As System.Guid
        
        ''' <summary>
        ''' ItemQt is a Short, holding -32768 to 32767. A quantity such as 40000 overflows on
        ''' checked conversion. Negative values are stored as given, because the setter does no
        ''' range check.
        ''' </summary>
        Private ItemQtField As Short
        
        ''' <summary>
        ''' PCon_ID and SFI_ID are plain Guids, so an unset key reads as Guid.Empty, not Nothing.
        ''' They are not checked against any enclosing StateFI.ID.
        ''' </summary>
        Private PCon_IDField As System.Guid
        
        Private SFI_IDField As System.Guid
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set
                Me.InsertDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set
                Me.InsertStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ItemQt() As Short
            Get
                Return Me.ItemQtField
            End Get
            Set
                Me.ItemQtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PCon_ID() As System.Guid
            Get
                Return Me.PCon_IDField
            End Get
            Set
                Me.PCon_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SFI_ID() As System.Guid
            Get
                Return Me.SFI_IDField
            End Get
            Set
                Me.SFI_IDField = value
            End Set
        End Property
    End Class
    
End Namespace
