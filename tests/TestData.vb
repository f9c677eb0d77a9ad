Imports System.Configuration
Imports Npgsql

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Rows each test inserts for itself into the database that the served page uses (host/start.sh loads the schema).</summary>
Public Module TestData

    ''' <summary>The hospital of src/Web.config's HoCode.</summary>
    Public Const PageHospital As String = "1"

    ''' <summary>Runs sql with values as @p0, @p1, …, and returns the first column of its first row.</summary>
    Public Function Run(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Database").ConnectionString)
            connection.Open()
            Using command As New NpgsqlCommand(sql, connection)
                For i As Integer = 0 To values.Length - 1
                    command.Parameters.AddWithValue("p" & i, values(i))
                Next
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Empties the tables and adds two patients (PT000123 John Smith, PT000456 Anna Brown), a doctor and two room types.</summary>
    Public Sub Reset()
        Run("TRUNCATE IPADMISS, PATIENT, DOCTOR, ROOMTYPE;" &
            "INSERT INTO PATIENT VALUES ('PT000123', 'Mr.', 'John Smith'), ('PT000456', 'Ms.', 'Anna Brown');" &
            "INSERT INTO DOCTOR VALUES ('D1', 'Mary Jones');" &
            "INSERT INTO ROOMTYPE VALUES ('R1', 'Single Room'), ('R2', 'Ward')")
    End Sub

    ''' <summary>A booking (ipNo, IP_SLNO 1) of the patient, booked for today plus days.</summary>
    Public Sub Book(ByVal ipNo As String, ByVal ptNo As String, ByVal days As Integer, Optional ByVal status As String = "B",
                    Optional ByVal hospital As String = PageHospital, Optional ByVal roomType As String = "R1")
        Run("INSERT INTO IPADMISS (IP_NO, IP_SLNO, HO_CODE, PT_NO, DO_CODE, RT_CODE, IPD_BOOKEDFOR, IPC_STATUS)" &
            " VALUES (@p0, 1, @p1, @p2, 'D1', @p3, CURRENT_DATE + @p4, @p5)", ipNo, hospital, ptNo, roomType, days, status)
    End Sub

    Public Function Status(ByVal ipNo As String) As String
        Return Run("SELECT IPC_STATUS FROM IPADMISS WHERE IP_NO = @p0", ipNo).ToString()
    End Function

End Module
