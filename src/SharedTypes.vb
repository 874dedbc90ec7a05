''' <summary>
''' The plain types that the extract and report classes name without giving them members.
''' </summary>
Public NotInheritable Class Record
End Class

Public Enum RecordKind
    None
End Enum

Public Enum CleanupState
    None
End Enum

Public Enum FieldKind
    None
End Enum

Public Enum ExportStatus
    None
    Failed
    Completed
End Enum

''' <summary>
''' An identifier together with the kind of field it names.
''' </summary>
Friend NotInheritable Class OwnedId

    Public ReadOnly Id As Integer

    Public ReadOnly Kind As FieldKind

    Public Sub New(ByVal id As Integer, ByVal kind As FieldKind)
        Me.Id = id
        Me.Kind = kind
    End Sub

End Class

Partial Public NotInheritable Class ElevationHelper

    Private Enum TokenInformationClass
        TokenElevationType = 18
    End Enum

    Private Enum ElevationType
        TokenElevationTypeDefault = 1
        TokenElevationTypeFull = 2
        TokenElevationTypeLimited = 3
    End Enum

End Class
