' Stand-in for ADODB, which is COM and can't be had here. It hands on to SQLite through
' Mono.Data.Sqlite; the connection string names the database file ("Data Source=file").
Imports Mono.Data.Sqlite

Namespace ADODB

    Public Class Connection
        Private mCn As SqliteConnection

        Public Sub Open(ByVal ConnectionString As String)
            mCn = New SqliteConnection(ConnectionString)
            mCn.Open()
        End Sub

        ''' <summary>Runs the statement; a query's rows come back in the Recordset.</summary>
        Public Function Execute(ByVal CommandText As String, Optional ByRef RecordsAffected As Object = Nothing, Optional ByVal Options As Integer = -1) As Recordset
            Using cmd As New SqliteCommand(CommandText, mCn), rd As SqliteDataReader = cmd.ExecuteReader()
                Return New Recordset(rd)
            End Using
        End Function
    End Class

    Public Class Recordset
        Private ReadOnly mLinhas As New List(Of Dictionary(Of String, Object))
        Private mPosicao As Integer

        Public Sub New()
        End Sub

        Friend Sub New(ByVal rd As SqliteDataReader)
            While rd.Read()
                Dim linha As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                For i As Integer = 0 To rd.FieldCount - 1
                    linha(rd.GetName(i)) = rd.GetValue(i)
                Next
                mLinhas.Add(linha)
            End While
        End Sub

        Public ReadOnly Property EOF As Boolean
            Get
                Return mPosicao >= mLinhas.Count
            End Get
        End Property

        Public Sub MoveNext()
            mPosicao += 1
        End Sub

        Public ReadOnly Property Fields(ByVal Name As String) As Field
            Get
                Return New Field With {.Value = mLinhas(mPosicao)(Name)}
            End Get
        End Property
    End Class

    Public Class Field
        Public Property Value As Object
    End Class

End Namespace
