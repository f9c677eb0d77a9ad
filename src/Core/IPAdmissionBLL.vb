Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql
Imports NpgsqlTypes

Namespace Cylaza.Mediware.CAS.Core

    Public Class IPAdmissionBLL

        ''' <summary>
        ''' Each call opens its own connection from the "Database" connection string. The caller
        ''' owns that connection and disposes it through Using, so no connection is shared between
        ''' calls.
        ''' </summary>
        Private Function OpenConnection() As NpgsqlConnection
            Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Database").ConnectionString)
            connection.Open()
            Return connection
        End Function

        ''' <summary>
        ''' The bookings of a hospital booked for fromDate to toDate (whole days), of any status, with patient, doctor and
        ''' room type names; condition, when not empty, is ANDed in as it is. Count1: listed bookings of the same room type.
        ''' </summary>
        Public Function IPSearchRoomBooking(ByVal hoCode As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal condition As String) As DataTable
            ' The dates come back as DD/MM/YYYY text. Count1 is a window count over the rows left
            ' after WHERE, so it counts only listed bookings of the same RT_CODE: IP1 and IP3 in
            ' R1 and IP2 in R2 give 2, 1, 2. PATIENT is inner-joined, so a booking without a
            ' patient row is dropped, while doctor and room type names may be null.
            Dim sql As String = "SELECT IPADMISS.PT_NO, IP_NO, IP_SLNO, IPADMISS.DO_CODE, to_char(IPD_DATE, 'DD/MM/YYYY') AS IPD_DATE," &
                " RTC_DESC, IPADMISS.RT_CODE, COUNT(*) OVER (PARTITION BY IPADMISS.RT_CODE) AS Count1, SAC_ALIAS, PTC_PTNAME," &
                " to_char(IPD_BOOKED, 'DD/MM/YYYY') AS IPD_BOOKED, to_char(IPD_BOOKEDFOR, 'DD/MM/YYYY') AS IPD_BOOKEDFOR," &
                " DOC_NAME, IPC_OCCUPBY, IPC_PRIORITY, IPC_STATUS" &
                " FROM IPADMISS JOIN PATIENT ON PATIENT.PT_NO = IPADMISS.PT_NO" &
                " LEFT JOIN DOCTOR ON DOCTOR.DO_CODE = IPADMISS.DO_CODE" &
                " LEFT JOIN ROOMTYPE ON ROOMTYPE.RT_CODE = IPADMISS.RT_CODE" &
                " WHERE IPADMISS.HO_CODE = @hoCode AND IPD_BOOKEDFOR BETWEEN @fromDate AND @toDate"
            ' condition must not be Nothing, since Length is read on it. Text is ANDed after the
            ' date range, so it can only narrow the list.
            If condition.Length > 0 Then
                sql &= " AND " & condition
            End If
            ' ORDER BY is appended only after the condition so that the condition lands inside the
            ' WHERE clause.
            sql &= " ORDER BY IPD_BOOKEDFOR, IP_NO, IP_SLNO"

            Using connection As NpgsqlConnection = OpenConnection(), command As New NpgsqlCommand(sql, connection)
                command.Parameters.AddWithValue("hoCode", hoCode)
                ' Passing .Date as a date parameter drops the hour, so 20:00 today still starts at
                ' today, and BETWEEN includes both end days.
                command.Parameters.AddWithValue("fromDate", NpgsqlDbType.Date, fromDate.Date)
                command.Parameters.AddWithValue("toDate", NpgsqlDbType.Date, toDate.Date)
                Dim table As New DataTable
                Using reader As NpgsqlDataReader = command.ExecuteReader()
                    table.Load(reader)
                End Using
                Return table
            End Using
        End Function

        ''' <summary>Sets IPC_STATUS of each booking (IP_NO, IP_SLNO) in one transaction; False, with nothing saved, when the database refuses.</summary>
        Public Function IPRoomBookingUpdate(ByVal roomBlockList As List(Of RoomBlockDto)) As Boolean
            ' Every update shares this connection and transaction, so either all statuses are
            ' saved or none.
            Using connection As NpgsqlConnection = OpenConnection(), transaction As NpgsqlTransaction = connection.BeginTransaction()
                Try
                    For Each roomBlock As RoomBlockDto In roomBlockList
                        ' IP_SLNO arrives as text and is cast in SQL, so a value that is no number
                        ' raises a PostgresException here and sends the method to the rollback.
                        Using command As New NpgsqlCommand("UPDATE IPADMISS SET IPC_STATUS = @status WHERE IP_NO = @ipNo AND IP_SLNO = CAST(@ipSlNo AS integer)", connection, transaction)
                            command.Parameters.AddWithValue("status", roomBlock.BookingStatus)
                            command.Parameters.AddWithValue("ipNo", roomBlock.PatIpno)
                            command.Parameters.AddWithValue("ipSlNo", roomBlock.IpSlNo)
                            command.ExecuteNonQuery()
                        End Using
                    Next
                    ' Commit runs only after every update in the loop. An empty list commits
                    ' nothing and still returns True.
                    transaction.Commit()
                    Return True
                Catch ex As PostgresException
                    transaction.Rollback()
                    Return False
                End Try
            End Using
        End Function

    End Class

End Namespace
