' Stands in for ADODB (ADO 2.x Recordset and its enums): the members the add-in calls, reading
' through the JetOleDb stand-in. The rows are read at Open, so RecordCount is their real number.
Namespace ADODB

    Public Enum CursorTypeEnum
        adOpenDynamic = 2
        adOpenStatic = 3
    End Enum

    Public Enum LockTypeEnum
        adLockReadOnly = 1
        adLockOptimistic = 3
    End Enum

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Class Recordset
        Private rows As DataTable
        Private position As Integer

        Public Sub Open(Source As String, ActiveConnection As String, CursorType As CursorTypeEnum, LockType As LockTypeEnum)
            rows = New DataTable()
            Call New JetOleDb.OleDbDataAdapter(Source, ActiveConnection).Fill(rows)
            position = 0
        End Sub

        Public ReadOnly Property RecordCount As Integer
            Get
                Return rows.Rows.Count
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean
            Get
                Return position >= rows.Rows.Count
            End Get
        End Property

        Public Sub MoveFirst()
            position = 0
        End Sub

        Public Sub MoveLast()
            position = rows.Rows.Count - 1
        End Sub

        Public Sub MoveNext()
            position += 1
        End Sub

        Public Sub Close()
            rows = Nothing
        End Sub

        ''' <summary>Open from Open until Close.</summary>
        Public ReadOnly Property State As ObjectStateEnum
            Get
                Return If(rows Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
            End Get
        End Property

        ''' <summary>The named column of the current row; there is none at EOF.</summary>
        Public ReadOnly Property Fields(Name As String) As Field
            Get
                Return New Field(rows.Rows(position)(Name))
            End Get
        End Property
    End Class

    Public Class Field
        Public ReadOnly Property Value As Object

        Friend Sub New(value As Object)
            Me.Value = value
        End Sub
    End Class

End Namespace
