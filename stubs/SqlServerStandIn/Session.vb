' Part of the SQL Server stand-in (see Program.vb): one client's session on PostgreSQL. It rewrites the
' T-SQL the program sends where PostgreSQL reads it otherwise, runs it, and writes the results as TDS
' tokens with SQL Server's types. The database beside it has "+" for text and int-to-boolean casts as
' T-SQL's bit takes them (stubs/start-sqlserver).
Imports System.Text
Imports System.Text.RegularExpressions
Imports Npgsql

Class Session
    ReadOnly pgHost As String
    ReadOnly pgPort As Integer
    Public Pg As NpgsqlConnection
    Public LastError As String

    Sub New(host As String, port As Integer)
        pgHost = host
        pgPort = port
    End Sub

    ''' <summary>PostgreSQL takes or refuses the login's user, password and database.</summary>
    Sub Login(user As String, password As String, database As String)
        Dim builder As New NpgsqlConnectionStringBuilder With {
            .Host = pgHost, .Port = pgPort, .Username = user, .Password = password, .Database = database, .Pooling = False}
        Pg = New NpgsqlConnection(builder.ConnectionString)
        Pg.Open()
        SetDateFormat("mdy")
    End Sub

    ''' <summary>SET DATEFORMAT: the order in which date literals and date text are read.</summary>
    Sub SetDateFormat(order As String)
        Using cmd As New NpgsqlCommand("SET DateStyle TO ISO, " & order, Pg)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Runs a batch: an optional leading SET DATEFORMAT, then one statement. A failure is written as an
    ''' ERROR token with the server's message, and gives False.
    ''' </summary>
    Function Run(sql As String, values As List(Of NpgsqlParameter), w As TokenWriter, inProc As Boolean) As Boolean
        Try
            Dim m = Regex.Match(sql, "^\s*set\s+dateformat\s+(dmy|mdy|ymd)\b", RegexOptions.IgnoreCase)
            If m.Success Then
                SetDateFormat(m.Groups(1).Value)
                sql = sql.Substring(m.Length)
            End If
            If sql.Trim() <> "" Then Execute(sql, values, w, inProc)
            Return True
        Catch ex As Exception
            LastError = If(TryCast(ex, PostgresException)?.MessageText, ex.Message)
            w.ErrorToken(LastError)
            Return False
        End Try
    End Function

    Sub Execute(sql As String, values As List(Of NpgsqlParameter), w As TokenWriter, inProc As Boolean)
        ' IF [NOT] EXISTS (query) BEGIN statement END
        Dim m = Regex.Match(sql, "^\s*if\s+(not\s+)?exists\s*\((.*)\)\s*begin\b(.*)\bend\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If m.Success Then
            Using cmd = Command("select exists (" & m.Groups(2).Value & ")", values)
                If CBool(cmd.ExecuteScalar()) = (m.Groups(1).Value = "") Then Execute(m.Groups(3).Value, values, w, inProc)
            End Using
            Return
        End If

        Dim done As Byte = If(inProc, &HFF, &HFD)
        Using cmd = Command(sql, values), reader = cmd.ExecuteReader()
            If reader.FieldCount = 0 Then
                Dim verb = Regex.Match(sql, "^\s*(\w+)").Groups(1).Value.ToLowerInvariant()
                Dim command = If(verb = "insert", &HC3, If(verb = "update", &HC5, If(verb = "delete", &HC4, 0)))
                w.Done(done, &H11, command, Math.Max(reader.RecordsAffected, 0))
                Return
            End If

            Dim rows As New List(Of Object())
            While reader.Read()
                Dim row(reader.FieldCount - 1) As Object
                reader.GetValues(row)
                rows.Add(row)
            End While

            ' COLMETADATA
            Dim kinds(reader.FieldCount - 1) As TypeCode
            Dim scales(reader.FieldCount - 1) As Byte
            w.Bytes(&H81)
            w.U16(reader.FieldCount)
            For i = 0 To reader.FieldCount - 1
                ' A date comes as DateOnly, which has no TypeCode of its own: DateTime stands for it here,
                ' and a timestamp goes as text.
                kinds(i) = Type.GetTypeCode(reader.GetFieldType(i))
                If kinds(i) = TypeCode.DateTime Then kinds(i) = TypeCode.String
                If reader.GetFieldType(i) Is GetType(DateOnly) Then kinds(i) = TypeCode.DateTime
                w.U32(0)
                w.U16(1) ' nullable
                Select Case kinds(i)
                    Case TypeCode.Int32 : w.Bytes(&H26, 4)
                    Case TypeCode.Boolean : w.Bytes(&H68, 1)
                    Case TypeCode.DateTime : w.Bytes(&H28)
                    Case TypeCode.Decimal
                        ' One scale for the column: the largest among its values.
                        For Each row In rows
                            If TypeOf row(i) Is Decimal Then scales(i) = Math.Max(scales(i), CByte((Decimal.GetBits(row(i))(3) >> 16) And &HFF))
                        Next
                        w.Bytes(&H6A, 17, 38, scales(i))
                    Case Else
                        kinds(i) = TypeCode.String
                        w.Bytes(&HE7, &H40, &H1F, 9, 4, &HD0, 0, &H34) ' NVARCHAR(4000), SQL_Latin1_General_CP1_CI_AS
                End Select
                w.BVarchar(ColumnName(reader.GetName(i), sql))
            Next

            For Each row In rows
                w.Bytes(&HD1)
                For i = 0 To row.Length - 1
                    Dim v = row(i)
                    If IsDBNull(v) Then
                        If kinds(i) = TypeCode.String Then w.U16(&HFFFF) Else w.Bytes(0)
                        Continue For
                    End If
                    Select Case kinds(i)
                        Case TypeCode.Int32 : w.Bytes(4) : w.Raw(BitConverter.GetBytes(CInt(v)))
                        Case TypeCode.Boolean : w.Bytes(1, If(CBool(v), 1, 0))
                        Case TypeCode.DateTime
                            Dim days = CType(v, DateOnly).DayNumber
                            w.Bytes(3, CByte(days And &HFF), CByte((days >> 8) And &HFF), CByte(days >> 16))
                        Case TypeCode.Decimal
                            Dim d = CDec(v)
                            Dim magnitude = New Numerics.BigInteger(Math.Abs(d) * CDec(10 ^ scales(i))).ToByteArray()
                            Dim bytes(15) As Byte
                            Array.Copy(magnitude, bytes, Math.Min(16, magnitude.Length))
                            w.Bytes(17, If(d < 0, 0, 1))
                            w.Raw(bytes)
                        Case Else
                            Dim text = Encoding.Unicode.GetBytes(Convert.ToString(v))
                            w.U16(text.Length)
                            w.Raw(text)
                    End Select
                Next
            Next
            w.Done(done, &H11, &HC1, rows.Count)
        End Using
    End Sub

    Function Command(sql As String, values As List(Of NpgsqlParameter)) As NpgsqlCommand
        Dim cmd As New NpgsqlCommand(Translate(sql), Pg)
        For Each p In values
            If Regex.IsMatch(sql, p.ParameterName & "\b", RegexOptions.IgnoreCase) Then cmd.Parameters.Add(p.Clone())
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' T-SQL where PostgreSQL reads it otherwise, outside string literals: LIKE is case-insensitive as
    ''' SQL Server's default collation is, ISNULL, YEAR/MONTH/DAY, GETDATE and CREATE's column types.
    ''' </summary>
    Shared Function Translate(sql As String) As String
        Dim isCreate = Regex.IsMatch(sql, "^\s*create\b", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
        Dim parts = Regex.Split(sql, "('(?:[^']|'')*')")
        For i = 0 To parts.Length - 1 Step 2
            Dim s = parts(i)
            s = Regex.Replace(s, "\blike\b", "ilike", RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "\bisnull\s*\(", "coalesce(", RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "\b(year|month|day)\s*\(", "extract($1 from ", RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "\bgetdate\s*\(\s*\)", "localtimestamp", RegexOptions.IgnoreCase)
            If isCreate Then
                s = Regex.Replace(s, "\bidentity\s*(\(\s*\d+\s*,\s*\d+\s*\))?", "generated by default as identity", RegexOptions.IgnoreCase)
                s = Regex.Replace(s, "\bnvarchar\s*\(\s*max\s*\)", "text", RegexOptions.IgnoreCase)
                s = Regex.Replace(s, "\bnvarchar\b", "varchar", RegexOptions.IgnoreCase)
                s = Regex.Replace(s, "\bmoney\b", "numeric(19,4)", RegexOptions.IgnoreCase)
                s = Regex.Replace(s, "\bbit\b", "boolean", RegexOptions.IgnoreCase)
            End If
            parts(i) = s
        Next
        Return String.Concat(parts)
    End Function

    ''' <summary>PostgreSQL folds an alias to lower case; SQL Server keeps it as the query spells it.</summary>
    Shared Function ColumnName(name As String, sql As String) As String
        If name = "?column?" Then Return ""
        Dim m = Regex.Match(sql, "\bas\s+(" & Regex.Escape(name) & ")\b", RegexOptions.IgnoreCase)
        Return If(m.Success, m.Groups(1).Value, name)
    End Function
End Class
