''' <summary>
''' Reads and writes an OLE DB database through the shared connection string MyDB1Conn. It covers
''' companies, rooms, work items and their sub-items, a three-level KABAINS hierarchy, truck and
''' machine kinds, brick types, colour settings and a table-repair pass. Nearly every lookup opens
''' its own connection, reads a whole table with Select * and filters the rows in code, so the first
''' matching row in reader order wins. Every cell value passes through DBRead, which turns database
''' nulls into Nothing. Each method catches its own exceptions, logs them through AddtoAppDebugger
''' and returns the default of its type (0, False or Nothing) instead of rethrowing.
''' </summary>
Module DBFunctions
    ''' <summary>
    ''' Loads the colour globals from the settings row, then rebuilds the MyCompanies array from the
    ''' Companies table. The two calls share no data, so neither depends on the other running first.
    ''' </summary>
    Sub DB_Load()
        LoadSetting_FontColor()
        GetCompanies()
    End Sub
    ''' <summary>
    ''' Writes state back in the order settings, delete, insert. PutCompanies gives each company its
    ''' array index as ID, starting at 0. DeleteAllCompanies therefore has to clear the old rows
    ''' first, or the new rows would sit alongside the old ones carrying the same IDs.
    ''' </summary>
    Sub DB_Save()
        SaveSetting_FontColor()
        DeleteAllCompanies()
        PutCompanies()
    End Sub
    ''' <summary>
    ''' Turns a DBNull cell into Nothing and passes any other value through unchanged, so callers
    ''' can test results with IsNothing or compare them against Nothing and strings. IIf evaluates
    ''' both branches, which costs nothing here because both are plain values. On an exception it
    ''' logs and returns Nothing.
    ''' </summary>
    Private Function DBRead(ByVal MyData As Object) As Object
        Try
            Return IIf(TypeOf MyData Is DBNull, Nothing, MyData)
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Counts rows by reading every row of Companies and incrementing a counter, rather than with a
    ''' COUNT query. GetCompanies sizes its array from this number and DeleteAllCompanies takes its
    ''' loop bound from it. Returns 0 if the query fails, because the catch leaves the Long result
    ''' at its default.
    ''' </summary>
    Function CompanyCount() As Long
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From Companies", cn)
                cn.Open()
                Dim Rd = .ExecuteReader
                Dim cCount As Long
                While Rd.Read
                    cCount += 1
                End While
                cn.Close()
                Return cCount
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Rebuilds the global MyCompanies array from scratch. It counts rows with CompanyCount,
    ''' allocates the array to that size, then reads the table a second time and fills slot i from
    ''' the i-th row. Example: 3 rows give CCount 3 and New Companies(2) {} with indexes 0 to 2,
    ''' filled in reader order. With 0 rows the bound is -1, the array is empty and the loop body
    ''' never runs.
    ''' </summary>
    Sub GetCompanies()
        Try
            Dim CCount As Long = CompanyCount()
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From Companies", cn)
                Dim i As Long = 0
                ' The upper bound is CCount - 1 because a VB array declaration takes the last
                ' index, not the length. If rows were added between the count and this read,
                ' storing the extra row throws IndexOutOfRange, which the catch logs, and the
                ' array stays filled only up to that point.
                MyCompanies = New Companies(CCount - 1) {}
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    MyCompanies(i) = New Companies
                    With MyCompanies(i)
                        ' Null columns come back as Nothing through DBRead, so any field may be
                        ' Nothing after loading. PutCompanies writes those back as empty strings
                        ' for every text field except VergiNo.
                        .Name = DBRead(Rd("Name"))
                        .Adress = DBRead(Rd("Adress"))
                        .VergiNo = DBRead(Rd("VergiNo"))
                        .Tel = DBRead(Rd("Tel"))
                        .Fax = DBRead(Rd("Fax"))
                        .Web = DBRead(Rd("Web"))
                        .EMail = DBRead(Rd("Email"))
                    End With
                    i += 1
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes companies one ID at a time. It sends DELETE ... WHERE ID = i for every i from 0 up
    ''' to CompanyCount() inclusive, opening and closing the connection around each statement.
    ''' Example: with 3 rows the loop sends deletes for IDs 0, 1, 2 and 3. Only rows whose IDs fall
    ''' in that range are touched, which covers the IDs PutCompanies writes (0 to UBound).
    ''' </summary>
    Sub DeleteAllCompanies()
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            ' A VB For bound is evaluated once on entry, so the count is taken before any row is
            ' removed, and deleting rows inside the loop does not shrink the range.
            For i As Long = 0 To CompanyCount()
                With New OleDb.OleDbCommand("DELETE FROM Companies WHERE ([ID] = " & i & ")", cn)
                    cn.Open()
                    .ExecuteNonQuery()
                    cn.Close()
                End With
            Next
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Inserts every element of MyCompanies as a new row, using the element's array index as its
    ''' ID. Each insert gets its own command and its own open and close of the connection. An empty
    ''' array has UBound -1, so nothing is inserted. A MyCompanies that was never assigned makes
    ''' UBound throw, which the catch logs.
    ''' </summary>
    Sub PutCompanies()
        Try
            Dim j As Long = UBound(MyCompanies)
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            For i As Long = 0 To j
                With MyCompanies(i)
                    ' OLE DB binds ? placeholders by position, not by name. The seven AddWithValue
                    ' calls below must therefore stay in the same order as the column list Name,
                    ' Adress, VergiNo, Tel, Email, Web, Fax. The ID is written into the SQL text
                    ' as a number rather than passed as a parameter.
                    Dim cmd As New OleDb.OleDbCommand("INSERT INTO Companies(ID, Name, Adress, VergiNo, Tel, Email, Web, Fax) VALUES (" & i & ", ?, ?, ?, ?, ?, ?, ?)", cn)
                    ' If(x, "") replaces a Nothing field with an empty string, so these text
                    ' columns are stored as empty text rather than null. VergiNo, two lines down,
                    ' is passed as it stands without this substitution.
                    cmd.Parameters.AddWithValue("?", If(.Name, ""))
                    cmd.Parameters.AddWithValue("?", If(.Adress, ""))
                    cmd.Parameters.AddWithValue("?", .VergiNo)
                    cmd.Parameters.AddWithValue("?", If(.Tel, ""))
                    cmd.Parameters.AddWithValue("?", If(.EMail, ""))
                    cmd.Parameters.AddWithValue("?", If(.Web, ""))
                    cmd.Parameters.AddWithValue("?", If(.Fax, ""))
                    cn.Open()
                    cmd.ExecuteNonQuery()
                    cn.Close()
                End With
            Next
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

#Region "Odalar DB"
    ''' <summary>
    ''' Counts Odalar rows the same way CompanyCount does, by reading every row. Returns 0 on
    ''' failure.
    ''' </summary>
    Function DBOdaAdet() As Long
        Try
            Dim Ct As Long = 0
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From Odalar", cn)
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    Ct += 1
                End While
                cn.Close()
                Return Ct
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns the Adi value of every Odalar row, sorted once all rows have been read.
    ''' ArrayList.Sort uses the default comparer, which compares strings by the current culture. A
    ''' null Adi arrives as Nothing and sorts ahead of every string. On failure the result is
    ''' Nothing rather than an empty list.
    ''' </summary>
    Function DBOdaNAMELIST() As ArrayList
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From Odalar", cn)
                Dim Lst As New ArrayList
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    Lst.Add(DBRead(Rd("Adi")))
                End While
                Lst.Sort()
                cn.Close()
                Return Lst
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns the ID of every Odalar row in reader order, without sorting. Position k in this list
    ''' therefore need not match position k in the sorted DBOdaNAMELIST.
    ''' </summary>
    Function DBOdaIDLIST() As ArrayList
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From Odalar", cn)
                Dim Lst As New ArrayList
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    Lst.Add(DBRead(Rd("ID")))
                End While
                cn.Close()
                Return Lst
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Scans Odalar for the first row whose ID equals pID and returns that row's "kapisi sayilirmi"
    ''' flag. If no row matches, or the query fails, the result keeps its default of False. A
    ''' missing room and a room with the flag off therefore give the caller the same answer.
    ''' </summary>
    Function DBOdaKapiSayByID(ByVal pID As Long) As Boolean
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From Odalar", cn)
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    ' The comparison is late-bound, between the Object from DBRead and a Long. A
                    ' null ID becomes Nothing, which compares equal to 0, so a pID of 0 would
                    ' match a row with a null ID.
                    If DBRead(Rd("ID")) = pID Then
                        DBOdaKapiSayByID = DBRead(Rd("kapisi sayilirmi"))
                        Exit While
                    End If
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as DBOdaKapiSayByID but keyed on the Adi text. When names repeat, the first row
    ''' with that name decides the result, and False comes back when none matches.
    ''' </summary>
    Function DBOdaKapiSayByName(ByVal pNAME As String) As Boolean
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From Odalar", cn)
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If DBRead(Rd("Adi")) = pNAME Then
                        DBOdaKapiSayByName = DBRead(Rd("kapisi sayilirmi"))
                        Exit While
                    End If
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Inserts a room, then finds its ID by rescanning Odalar for the first row with the same name
    ''' and flag. If an earlier row already had that name and flag, that row's ID is returned
    ''' instead. Example: a row (ID 3, "Salon", True) exists; AddOda("Salon", True) inserts a second
    ''' row but returns 3. Returns 0 if nothing matches or a step fails.
    ''' </summary>
    Function AddOda(ByVal pName As String, ByVal pKapisiSayilirmi As Boolean) As Long
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            ' The Boolean is concatenated into the SQL as its text, True or False, while the name
            ' goes through a ? parameter.
            Dim cmd As New OleDb.OleDbCommand("INSERT INTO Odalar (Adi, [kapisi sayilirmi]) VALUES (?, " & pKapisiSayilirmi & ")", cn)
            cmd.Parameters.AddWithValue("?", If(pName, ""))
            cn.Open()
            cmd.ExecuteNonQuery()
            ' The second command reuses the connection opened for the insert. The insert and the
            ' scan therefore run on one open, and the connection is closed only after the scan.
            cmd = New OleDb.OleDbCommand("Select * From Odalar", cn)
            Dim OlsReader = cmd.ExecuteReader
            While OlsReader.Read
                ' VB's And does not short-circuit, so both columns are read and compared on every
                ' row.
                If DBRead(OlsReader("Adi")) = pName And DBRead(OlsReader("kapisi sayilirmi")) = pKapisiSayilirmi Then
                    AddOda = DBRead(OlsReader("ID"))
                    Exit While
                End If
            End While
            cn.Close()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Deletes every Odalar row whose Adi equals pName, not just the first. A Nothing name is sent
    ''' as an empty string, which matches rows with an empty Adi but not rows where Adi is null.
    ''' </summary>
    Sub RemoveOda(ByVal pName As String)
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("DELETE FROM Odalar WHERE Adi = ?", cn)
                .Parameters.AddWithValue("?", If(pName, ""))
                cn.Open()
                .ExecuteNonQuery()
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
#End Region
#Region "IsKalemi DB"
    ''' <summary>
    ''' Counts the IsKalemleri rows for a class by reading the whole table. Returns 0 on failure.
    ''' </summary>
    Function DBIsKalemAdet(ByVal dbClass As String) As Long
        Try
            Dim Ct As Long = 0
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From IsKalemleri", cn)
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If DBRead(Rd("Class") = dbClass) Then
                        Ct += 1
                    End If
                End While
                cn.Close()
                Return Ct
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns the ID of the first IsKalemleri row whose IsKalemi equals pName. Returns 0 when no
    ''' row matches or the query fails.
    ''' </summary>
    Function IsKalemIDbyName(ByVal pName As String) As Long
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From IsKalemleri", cn)
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If pName = DBRead(Rd("IsKalemi")) Then
                        IsKalemIDbyName = DBRead(Rd("ID"))
                        Exit While
                    End If
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Reverse of IsKalemIDbyName: returns the IsKalemi text for an ID. The result is Nothing when
    ''' no row matches, when the query fails, and also when the matching row's name is null.
    ''' </summary>
    Function IsKalemNameById(ByVal pID As Long) As String
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From IsKalemleri", cn)
                ' A String function left unassigned returns Nothing as well, so callers get the
                ' same value for "no match" and for a failed query.
                IsKalemNameById = Nothing
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If pID = DBRead(Rd("ID")) Then
                        IsKalemNameById = DBRead(Rd("IsKalemi"))
                        Exit While
                    End If
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns the IDs of IsKalemleri rows that have the given Class and no Class2, ordered by
    ''' ID_Name_Sorter.SortByName over their IsKalemi text. Matching rows are collected into TArr as
    ''' ID/name pairs and sorted, and then only the IDs are copied into the result. The list is
    ''' empty when no row matches, and the result is Nothing if the query fails.
    ''' </summary>
    Function IsKalemIDLIST(ByVal dbClass As String) As ArrayList
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From IsKalemleri", cn)
                Dim Lst As New ArrayList
                Dim i As Long = 0
                ' TArr starts with one empty slot so that ReDim Preserve can grow it by one
                ' element per match. After the loop, i equals the number of matches and i - 1 is
                ' the last filled index.
                Dim TArr(0) As ID_Name_Sorter
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    ' DBRead turns a null Class2 into Nothing. In VB's late-bound comparison both
                    ' Nothing and an empty string equal Nothing. Rows with a null Class2 and rows
                    ' where AddIsKalem stored "" therefore both count as having no second class.
                    If DBRead(Rd("Class")) = dbClass And DBRead(Rd("Class2")) = Nothing Then
                        ReDim Preserve TArr(i)
                        TArr(i) = New ID_Name_Sorter(CLng(DBRead(Rd("ID"))), CStr(DBRead(Rd("IsKalemi"))))
                        i += 1
                    End If
                End While
                ' Example: three matches leave i at 3, so i becomes 2 and the sort covers
                ' TArr(0..2). With no matches i becomes -1 and the sort is skipped, so the single
                ' unfilled slot of TArr is never sorted or read.
                i -= 1
                If i >= 0 Then
                    ' The sort fixes the order in which the IDs are copied out. The copy loop then
                    ' reuses i as its counter over the whole of TArr.
                    Array.Sort(TArr, New ID_Name_Sorter.SortByName)
                    For i = 0 To TArr.Length - 1
                        Lst.Add(TArr(i).ID)
                    Next
                End If
                cn.Close()
                Return Lst
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Same as the one-class overload, except that a row must match both Class and Class2. Passing
    ''' Nothing for dbClass2 behaves like the one-class version, because Nothing compares equal to
    ''' both a null and an empty Class2.
    ''' </summary>
    Function IsKalemIDLIST(ByVal dbClass As String, ByVal dbClass2 As String) As ArrayList
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From IsKalemleri", cn)
                Dim Lst As New ArrayList
                Dim i As Long = 0
                Dim TArr(0) As ID_Name_Sorter
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If DBRead(Rd("Class")) = dbClass And DBRead(Rd("Class2")) = dbClass2 Then
                        ReDim Preserve TArr(i)
                        TArr(i) = New ID_Name_Sorter(CLng(DBRead(Rd("ID"))), CStr(DBRead(Rd("IsKalemi"))))
                        i += 1
                    End If
                End While
                i -= 1
                If i >= 0 Then
                    Array.Sort(TArr, New ID_Name_Sorter.SortByName)
                    For i = 0 To TArr.Length - 1
                        Lst.Add(TArr(i).ID)
                    Next
                End If
                cn.Close()
                Return Lst
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Name counterpart of IsKalemIDLIST(dbClass): same filter and same sort, but the IsKalemi text
    ''' is returned instead of the ID. CStr turns a null name, arriving as Nothing, into an empty
    ''' string before sorting.
    ''' </summary>
    Function IsKalemNAMELIST(ByVal dbClass As String) As ArrayList
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From IsKalemleri", cn)
                Dim Lst As New ArrayList
                Dim i As Long = 0
                Dim TArr(0) As ID_Name_Sorter
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If DBRead(Rd("Class")) = dbClass And DBRead(Rd("Class2")) = Nothing Then
                        ReDim Preserve TArr(i)
                        TArr(i) = New ID_Name_Sorter(CLng(DBRead(Rd("ID"))), CStr(DBRead(Rd("IsKalemi"))))
                        i += 1
                    End If
                End While
                i -= 1
                If i >= 0 Then
                    Array.Sort(TArr, New ID_Name_Sorter.SortByName)
                    For i = 0 To TArr.Length - 1
                        Lst.Add(TArr(i).Name)
                    Next
                End If
                cn.Close()
                Return Lst
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Two-class counterpart of IsKalemNAMELIST, using the same Class and Class2 filter as the
    ''' matching IsKalemIDLIST overload.
    ''' </summary>
    Function IsKalemNAMELIST(ByVal dbClass As String, ByVal dbClass2 As String) As ArrayList
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From IsKalemleri", cn)
                Dim Lst As New ArrayList
                Dim i As Long = 0
                Dim TArr(0) As ID_Name_Sorter
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If DBRead(Rd("Class")) = dbClass And DBRead(Rd("Class2")) = dbClass2 Then
                        ReDim Preserve TArr(i)
                        TArr(i) = New ID_Name_Sorter(CLng(DBRead(Rd("ID"))), CStr(DBRead(Rd("IsKalemi"))))
                        i += 1
                    End If
                End While
                i -= 1
                If i >= 0 Then
                    Array.Sort(TArr, New ID_Name_Sorter.SortByName)
                    For i = 0 To TArr.Length - 1
                        Lst.Add(TArr(i).Name)
                    Next
                End If
                cn.Close()
                Return Lst
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Fills the caller's SubIDs array with the IDs of AltIsKalemleri rows whose wid equals pID,
    ''' ordered by ID_Name_Sorter.SortByName over Adi. Here the filter runs in SQL, with pID
    ''' concatenated into the WHERE clause. SubIDs is passed ByRef, so the ReDim calls replace the
    ''' caller's array.
    ''' </summary>
    Sub SubIsKalemiIDByIsKalemiID(ByVal pID As Long, ByRef SubIDs() As Long)
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From AltIsKalemleri WHERE wid = " & pID, cn)
                Dim i As Long = 0
                ' With no matching rows, SubIDs stays at this size: one element holding 0. The
                ' caller always receives a non-empty array, so its length alone does not separate
                ' "no sub-items" from a single sub-item with ID 0.
                ReDim SubIDs(i)
                Dim TArr(0) As ID_Name_Sorter
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    ReDim Preserve TArr(i)
                    ' ReDim without Preserve clears SubIDs on every row. The values are written
                    ' only after the loop, so clearing them here loses nothing, and after the last
                    ' row SubIDs has exactly as many slots as TArr. Example: 4 rows end with ReDim
                    ' SubIDs(3), four zeros that are later overwritten with the sorted IDs.
                    ReDim SubIDs(i)
                    TArr(i) = New ID_Name_Sorter(CLng(DBRead(Rd("ID"))), CStr(DBRead(Rd("Adi"))))
                    i += 1
                End While
                i -= 1
                If i >= 0 Then
                    Array.Sort(TArr, New ID_Name_Sorter.SortByName)
                    For i = 0 To TArr.Length - 1
                        SubIDs(i) = TArr(i).ID
                    Next
                End If
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the Adi text of one AltIsKalemleri row by ID. Nothing when the ID is absent or the
    ''' query fails.
    ''' </summary>
    Function SubIsKalemNameByID(ByVal pID As Long) As String
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From AltIsKalemleri", cn)
                SubIsKalemNameByID = Nothing
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If pID = DBRead(Rd("ID")) Then
                        SubIsKalemNameByID = DBRead(Rd("Adi"))
                        Exit While
                    End If
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns the ID of the first AltIsKalemleri row with the given Adi, searching across all
    ''' parents. A name shared under different wid values resolves to whichever of those rows the
    ''' reader returns first.
    ''' </summary>
    Function SubIsKalemIDByName(ByVal pName As String) As Long
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From AltIsKalemleri", cn)
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If pName = DBRead(Rd("Adi")) Then
                        SubIsKalemIDByName = DBRead(Rd("ID"))
                        Exit While
                    End If
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns the non-empty unit texts Birim1, Birim2 and Birim3 of one AltIsKalemleri row, in
    ''' column order. Example: Birim1 "m2", Birim2 null and Birim3 "adet" give a two-item list, "m2"
    ''' then "adet". An unknown ID gives an empty list. A failure partway through returns whatever
    ''' was added before it.
    ''' </summary>
    Function SubIsKalemBirimByID(ByVal pID As Long) As ArrayList
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From AltIsKalemleri", cn)
                Dim i As Long = 3
                SubIsKalemBirimByID = New ArrayList
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If pID = DBRead(Rd("ID")) Then
                        i = 1
                        Do
                            ' A null cell becomes Nothing through DBRead, and VB treats Nothing as
                            ' equal to "". This test therefore skips both nulls and empty strings.
                            If DBRead(Rd("Birim" & i)) <> "" Then
                                SubIsKalemBirimByID.Add(DBRead(Rd("Birim" & i)))
                            End If
                            i += 1
                        Loop Until i > 3
                        Exit While
                    End If
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Inserts a sub-item under parent pwID with one unit in Birim1, leaving Birim2 and Birim3
    ''' unset. It then returns the ID of the first row with that wid and Adi. If the parent already
    ''' had a sub-item with that name, the older row's ID comes back.
    ''' </summary>
    Function AddSubIsKalem(ByVal pwID As Long, ByVal pName As String, ByVal pBirim As String) As Long
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            ' pwID is concatenated into the SQL as a number. The two text values go through
            ' positional ? parameters in the order Adi, Birim1.
            Dim cmd As New OleDb.OleDbCommand("INSERT INTO AltIsKalemleri (wid, Adi, Birim1) VALUES (" & pwID & ", ?, ?)", cn)
            cmd.Parameters.AddWithValue("?", If(pName, ""))
            cmd.Parameters.AddWithValue("?", If(pBirim, ""))
            cn.Open()
            cmd.ExecuteNonQuery()
            cmd = New OleDb.OleDbCommand("Select * From AltIsKalemleri", cn)
            Dim OlsReader = cmd.ExecuteReader
            While OlsReader.Read
                If DBRead(OlsReader("wid")) = pwID And DBRead(OlsReader("Adi")) = pName Then
                    AddSubIsKalem = DBRead(OlsReader("ID"))
                    Exit While
                End If
            End While
            cn.Close()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Removes one AltIsKalemleri row by ID. An absent ID makes the DELETE affect no rows.
    ''' </summary>
    Sub RemoveSubIsKalemByID(ByVal pID As Long)
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("DELETE FROM AltIsKalemleri WHERE ID = " & pID & "", cn)
                cn.Open()
                .ExecuteNonQuery()
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a work item with both classes and returns the ID of the first row matching name,
    ''' Class and Class2. Nothing arguments are stored as empty strings. The rescan treats Nothing
    ''' as equal to both null and "", so a call with pClass2 Nothing still finds the row it
    ''' inserted.
    ''' </summary>
    Function AddIsKalem(ByVal pName As String, ByVal pClass As String, ByVal pClass2 As String) As Long
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            Dim cmd As New OleDb.OleDbCommand("INSERT INTO IsKalemleri (IsKalemi, Class, Class2) VALUES (?, ?, ?)", cn)
            cmd.Parameters.AddWithValue("?", If(pName, ""))
            cmd.Parameters.AddWithValue("?", If(pClass, ""))
            cmd.Parameters.AddWithValue("?", If(pClass2, ""))
            cn.Open()
            cmd.ExecuteNonQuery()
            cmd = New OleDb.OleDbCommand("Select * From IsKalemleri", cn)
            Dim OlsReader = cmd.ExecuteReader
            While OlsReader.Read
                If DBRead(OlsReader("IsKalemi")) = pName And DBRead(OlsReader("Class")) = pClass And DBRead(OlsReader("Class2")) = pClass2 Then
                    AddIsKalem = DBRead(OlsReader("ID"))
                    Exit While
                End If
            End While
            cn.Close()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Two-column insert: Class2 is not in the column list, so its value comes from the table's
    ''' default. The rescan ignores Class2, so it can return the ID of an older row with the same
    ''' name and class even when that row has a Class2 set.
    ''' </summary>
    Function AddIsKalem(ByVal pName As String, ByVal pClass As String) As Long
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            Dim cmd As New OleDb.OleDbCommand("INSERT INTO IsKalemleri (IsKalemi, Class) VALUES (?, ?)", cn)
            cmd.Parameters.AddWithValue("?", If(pName, ""))
            cmd.Parameters.AddWithValue("?", If(pClass, ""))
            cn.Open()
            cmd.ExecuteNonQuery()
            cmd = New OleDb.OleDbCommand("Select * From IsKalemleri", cn)
            Dim OlsReader = cmd.ExecuteReader
            While OlsReader.Read
                If DBRead(OlsReader("IsKalemi")) = pName And DBRead(OlsReader("Class")) = pClass Then
                    AddIsKalem = DBRead(OlsReader("ID"))
                    Exit While
                End If
            End While
            cn.Close()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Deletes one IsKalemleri row by ID. AltIsKalemleri rows whose wid holds this ID are not
    ''' touched by this method.
    ''' </summary>
    Sub RemoveIsKalem(ByVal pID As Long)
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("DELETE FROM IsKalemleri WHERE ID = " & pID & "", cn)
                cn.Open()
                .ExecuteNonQuery()
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

#End Region
#Region "KABA INS DB"
    ''' <summary>
    ''' Returns the ID of every KABAINS row, ordered by ID_Name_Sorter.SortByName over the Isler
    ''' text. There is no filter, so every row is included. It uses the same TArr pattern as
    ''' IsKalemIDLIST: an empty table gives an empty list and a failure gives Nothing.
    ''' </summary>
    Function DBKabaINS_IDLIST() As ArrayList
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From KABAINS", cn)
                Dim Lst As New ArrayList
                Dim i As Long = 0
                Dim TArr(0) As ID_Name_Sorter
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    ReDim Preserve TArr(i)
                    ' CLng and CStr convert before sorting. A null Isler becomes an empty string,
                    ' and a null ID becomes 0 through CLng(Nothing).
                    TArr(i) = New ID_Name_Sorter(CLng(DBRead(Rd("ID"))), CStr(DBRead(Rd("Isler"))))
                    i += 1
                End While
                i -= 1
                If i >= 0 Then
                    Array.Sort(TArr, New ID_Name_Sorter.SortByName)
                    For i = 0 To TArr.Length - 1
                        Lst.Add(TArr(i).ID)
                    Next
                End If
                cn.Close()
                Return Lst
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Name counterpart of DBKabaINS_IDLIST, returning the Isler texts in the same sorted order.
    ''' </summary>
    Function DBKabaINS_NAMELIST() As ArrayList
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From KABAINS", cn)
                Dim Lst As New ArrayList
                Dim i As Long = 0
                Dim TArr(0) As ID_Name_Sorter
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    ReDim Preserve TArr(i)
                    TArr(i) = New ID_Name_Sorter(CLng(DBRead(Rd("ID"))), CStr(DBRead(Rd("Isler"))))
                    i += 1
                End While
                i -= 1
                If i >= 0 Then
                    Array.Sort(TArr, New ID_Name_Sorter.SortByName)
                    For i = 0 To TArr.Length - 1
                        Lst.Add(TArr(i).Name)
                    Next
                End If
                cn.Close()
                Return Lst
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Second level of the KABAINS hierarchy: returns the IDs of KABAINS2 rows whose wid equals
    ''' wID, sorted by their AltIsler text. The whole table is read and filtered in code, unlike
    ''' SubIsKalemiIDByIsKalemiID, which filters in SQL.
    ''' </summary>
    Function DBKabaINS2_IDLIST(ByVal wID As Long) As ArrayList
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From KABAINS2", cn)
                Dim Lst As New ArrayList
                Dim i As Long = 0
                Dim TArr(0) As ID_Name_Sorter
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    ' A null wid becomes Nothing and compares equal to 0, so a wID of 0 collects
                    ' the rows that have no parent value.
                    If DBRead(Rd("wid")) = wID Then
                        ReDim Preserve TArr(i)
                        TArr(i) = New ID_Name_Sorter(CLng(DBRead(Rd("ID"))), CStr(DBRead(Rd("AltIsler"))))
                        i += 1
                    End If
                End While
                i -= 1
                If i >= 0 Then
                    Array.Sort(TArr, New ID_Name_Sorter.SortByName)
                    For i = 0 To TArr.Length - 1
                        Lst.Add(TArr(i).ID)
                    Next
                End If
                cn.Close()
                Return Lst
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns the AltIsler texts for the same filter and order as DBKabaINS2_IDLIST.
    ''' </summary>
    Function DBKabaINS2_NAMELIST(ByVal wID As Long) As ArrayList
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From KABAINS2", cn)
                Dim Lst As New ArrayList
                Dim i As Long = 0
                Dim TArr(0) As ID_Name_Sorter
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If DBRead(Rd("wid")) = wID Then
                        ReDim Preserve TArr(i)
                        TArr(i) = New ID_Name_Sorter(CLng(DBRead(Rd("ID"))), CStr(DBRead(Rd("AltIsler"))))
                        i += 1
                    End If
                End While
                i -= 1
                If i >= 0 Then
                    Array.Sort(TArr, New ID_Name_Sorter.SortByName)
                    For i = 0 To TArr.Length - 1
                        Lst.Add(TArr(i).Name)
                    Next
                End If
                cn.Close()
                Return Lst
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Third level: returns the IDs of KABAINS3 rows under the KABAINS2 row wID, sorted by
    ''' AltAltIsler.
    ''' </summary>
    Function DBKabaINS3_IDLIST(ByVal wID As Long) As ArrayList
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From KABAINS3", cn)
                Dim Lst As New ArrayList
                Dim i As Long = 0
                Dim TArr(0) As ID_Name_Sorter
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If DBRead(Rd("wid")) = wID Then
                        ReDim Preserve TArr(i)
                        TArr(i) = New ID_Name_Sorter(CLng(DBRead(Rd("ID"))), CStr(DBRead(Rd("AltAltIsler"))))
                        i += 1
                    End If
                End While
                i -= 1
                If i >= 0 Then
                    Array.Sort(TArr, New ID_Name_Sorter.SortByName)
                    For i = 0 To TArr.Length - 1
                        Lst.Add(TArr(i).ID)
                    Next
                End If
                cn.Close()
                Return Lst
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns the AltAltIsler texts for the same filter and order as DBKabaINS3_IDLIST.
    ''' </summary>
    Function DBKabaINS3_NAMELIST(ByVal wID As Long) As ArrayList
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From KABAINS3", cn)
                Dim Lst As New ArrayList
                Dim i As Long = 0
                Dim TArr(0) As ID_Name_Sorter
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If DBRead(Rd("wid")) = wID Then
                        ReDim Preserve TArr(i)
                        TArr(i) = New ID_Name_Sorter(CLng(DBRead(Rd("ID"))), CStr(DBRead(Rd("AltAltIsler"))))
                        i += 1
                    End If
                End While
                i -= 1
                If i >= 0 Then
                    Array.Sort(TArr, New ID_Name_Sorter.SortByName)
                    For i = 0 To TArr.Length - 1
                        Lst.Add(TArr(i).Name)
                    Next
                End If
                cn.Close()
                Return Lst
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Looks up Isler for one KABAINS ID. Unlike the IsKalemi lookups, the result starts as ""
    ''' rather than Nothing, so an unknown ID yields an empty string. A matching row with a null
    ''' Isler still yields Nothing.
    ''' </summary>
    Function DBKabaINS_NameById(ByVal pID As Long) As String
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From KABAINS", cn)
                DBKabaINS_NameById = ""
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If DBRead(Rd("ID")) = pID Then
                        DBKabaINS_NameById = DBRead(Rd("Isler"))
                        Exit While
                    End If
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Same lookup on KABAINS2, returning AltIsler, or "" when no row matches.
    ''' </summary>
    Function DBKabaINS2_NameById(ByVal pID As Long) As String
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From KABAINS2", cn)
                DBKabaINS2_NameById = ""
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If DBRead(Rd("ID")) = pID Then
                        DBKabaINS2_NameById = DBRead(Rd("AltIsler"))
                        Exit While
                    End If
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Same lookup on KABAINS3, returning AltAltIsler, or "" when no row matches.
    ''' </summary>
    Function DBKabaINS3_NameById(ByVal pID As Long) As String
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From KABAINS3", cn)
                DBKabaINS3_NameById = ""
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If DBRead(Rd("ID")) = pID Then
                        DBKabaINS3_NameById = DBRead(Rd("AltAltIsler"))
                        Exit While
                    End If
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Collects the unit columns Birim, Birim2 and Birim3 of one KABAINS3 row. Unlike
    ''' SubIsKalemBirimByID, the test here is IsNothing, so only nulls are skipped and empty strings
    ''' are kept. AddKabaINS3 stores "" when its unit argument is Nothing, and that "" ends up in
    ''' this list.
    ''' </summary>
    Function DBKabaINS3_BirimsById(ByVal pID As Long) As ArrayList
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From KABAINS3", cn)
                DBKabaINS3_BirimsById = New ArrayList
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If DBRead(Rd("ID")) = pID Then
                        If Not IsNothing(DBRead(Rd("Birim"))) Then
                            DBKabaINS3_BirimsById.Add(DBRead(Rd("Birim")))
                        End If
                        If Not IsNothing(DBRead(Rd("Birim2"))) Then
                            DBKabaINS3_BirimsById.Add(DBRead(Rd("Birim2")))
                        End If
                        If Not IsNothing(DBRead(Rd("Birim3"))) Then
                            DBKabaINS3_BirimsById.Add(DBRead(Rd("Birim3")))
                        End If
                        Exit While
                    End If
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Inserts a top-level KABAINS row and returns the ID of the first row whose Isler equals
    ''' pName. That is an older row's ID when the name already existed. Passing Nothing inserts ""
    ''' and then matches the first row with an empty or null Isler.
    ''' </summary>
    Function AddKabaINS(ByVal pName As String) As Long
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            Dim cmd As New OleDb.OleDbCommand("INSERT INTO KABAINS (Isler) VALUES (?)", cn)
            cmd.Parameters.AddWithValue("?", If(pName, ""))
            cn.Open()
            cmd.ExecuteNonQuery()
            cmd = New OleDb.OleDbCommand("Select * From KABAINS", cn)
            Dim OlsReader = cmd.ExecuteReader
            While OlsReader.Read
                If DBRead(OlsReader("Isler")) = pName Then
                    AddKabaINS = DBRead(OlsReader("ID"))
                    Exit While
                End If
            End While
            cn.Close()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Inserts a second-level row under parent pwID and returns the ID of the first row with that
    ''' wid and AltIsler. Because the lookup is scoped to the parent, equal names under different
    ''' parents do not collide.
    ''' </summary>
    Function AddKabaINS2(ByVal pwID As Long, ByVal pName As String) As Long
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            Dim cmd As New OleDb.OleDbCommand("INSERT INTO KABAINS2 (wid, AltIsler) VALUES (" & pwID & ", ?)", cn)
            cmd.Parameters.AddWithValue("?", If(pName, ""))
            cn.Open()
            cmd.ExecuteNonQuery()
            cmd = New OleDb.OleDbCommand("Select * From KABAINS2", cn)
            Dim OlsReader = cmd.ExecuteReader
            While OlsReader.Read
                If DBRead(OlsReader("wid")) = pwID And DBRead(OlsReader("AltIsler")) = pName Then
                    AddKabaINS2 = DBRead(OlsReader("ID"))
                    Exit While
                End If
            End While
            cn.Close()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Third-level insert with a single unit in Birim, leaving Birim2 and Birim3 unset. The
    ''' returned ID comes from the first row with the same wid and AltAltIsler, whatever its Birim.
    ''' </summary>
    Function AddKabaINS3(ByVal pwID As Long, ByVal pName As String, ByVal pBirim As String) As Long
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            Dim cmd As New OleDb.OleDbCommand("INSERT INTO KABAINS3 (wid, AltAltIsler, Birim) VALUES (" & pwID & ", ?, ?)", cn)
            cmd.Parameters.AddWithValue("?", If(pName, ""))
            cmd.Parameters.AddWithValue("?", If(pBirim, ""))
            cn.Open()
            cmd.ExecuteNonQuery()
            cmd = New OleDb.OleDbCommand("Select * From KABAINS3", cn)
            Dim OlsReader = cmd.ExecuteReader
            While OlsReader.Read
                If DBRead(OlsReader("wid")) = pwID And DBRead(OlsReader("AltAltIsler")) = pName Then
                    AddKabaINS3 = DBRead(OlsReader("ID"))
                    Exit While
                End If
            End While
            cn.Close()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Deletes a single KABAINS3 row by ID. Each of the three Remove...ByID methods deletes from
    ''' one table only, so removing a whole branch takes a call for every child row as well.
    ''' </summary>
    Sub RemoveKabaINS3ByID(ByVal pID As Long)
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("DELETE FROM KABAINS3 WHERE ID = " & pID & "", cn)
                cn.Open()
                .ExecuteNonQuery()
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
    Sub RemoveKabaINS2ByID(ByVal pID As Long)
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("DELETE FROM KABAINS2 WHERE ID = " & pID & "", cn)
                cn.Open()
                .ExecuteNonQuery()
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
    Sub RemoveKabaINSByID(ByVal pID As Long)
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("DELETE FROM KABAINS WHERE ID = " & pID & "", cn)
                cn.Open()
                .ExecuteNonQuery()
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
#End Region

#Region "Kamyon DB"
    ''' <summary>
    ''' Adds a truck kind by name. No duplicate check is made here; KamyonExist is the separate test
    ''' for an existing name.
    ''' </summary>
    Sub AddKamyon(ByVal Cinsi As String)
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("INSERT INTO Cins_Kamyon (Cins) VALUES (?)", cn)
                .Parameters.AddWithValue("?", If(Cinsi, ""))
                cn.Open()
                .ExecuteNonQuery()
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every Cins_Kamyon row with that Cins, so duplicates are all removed in one
    ''' statement.
    ''' </summary>
    Sub RemoveKamyon(ByVal Cinsi As String)
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("DELETE FROM Cins_Kamyon WHERE Cins = ?", cn)
                .Parameters.AddWithValue("?", If(Cinsi, ""))
                cn.Open()
                .ExecuteNonQuery()
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns every Cins value in reader order, unsorted. A null Cins appears in the list as
    ''' Nothing.
    ''' </summary>
    Function GetKamyons() As ArrayList
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From Cins_Kamyon", cn)
                GetKamyons = New ArrayList
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    GetKamyons.Add(DBRead(Rd("Cins")))
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' True when any Cins_Kamyon row has this Cins. False when none does or the query fails,
    ''' because the result is never set to False explicitly and keeps its default.
    ''' </summary>
    Function KamyonExist(ByVal Cinsi As String) As Boolean
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From Cins_Kamyon", cn)
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If DBRead(Rd("Cins")) = Cinsi Then
                        KamyonExist = True
                        Exit While
                    End If
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns the ID of the first Cins_Kamyon row with this Cins, or 0 when there is none.
    ''' </summary>
    Function KamyonIDbyName(ByVal Cinsi As String) As Long
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From Cins_Kamyon", cn)
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If DBRead(Rd("Cins")) = Cinsi Then
                        KamyonIDbyName = DBRead(Rd("ID"))
                        Exit While
                    End If
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
#End Region

#Region "Is Makine DB"
    ''' <summary>
    ''' Machine kinds follow the same pattern as the truck kinds above, against the Cins_IsMakine
    ''' table: insert with no duplicate check.
    ''' </summary>
    Sub AddIsmakine(ByVal Cinsi As String)
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("INSERT INTO Cins_IsMakine (Cins) VALUES (?)", cn)
                .Parameters.AddWithValue("?", If(Cinsi, ""))
                cn.Open()
                .ExecuteNonQuery()
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
    Sub RemoveIsmakine(ByVal Cinsi As String)
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("DELETE FROM Cins_IsMakine WHERE Cins = ?", cn)
                .Parameters.AddWithValue("?", If(Cinsi, ""))
                cn.Open()
                .ExecuteNonQuery()
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns every Cins_IsMakine name in reader order, unsorted.
    ''' </summary>
    Function GetIsmakines() As ArrayList
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From Cins_IsMakine", cn)
                GetIsmakines = New ArrayList
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    GetIsmakines.Add(DBRead(Rd("Cins")))
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' True if any Cins_IsMakine row has this Cins, otherwise the default False.
    ''' </summary>
    Function IsmakineExist(ByVal Cinsi As String) As Boolean
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From Cins_IsMakine", cn)
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If DBRead(Rd("Cins")) = Cinsi Then
                        IsmakineExist = True
                        Exit While
                    End If
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns the ID of the first Cins_IsMakine row with this Cins, or 0 when there is none.
    ''' </summary>
    Function IsMakineIDbyNAME(ByVal Cinsi As String) As Long
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From Cins_IsMakine", cn)
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If DBRead(Rd("Cins")) = Cinsi Then
                        IsMakineIDbyNAME = DBRead(Rd("ID"))
                        Exit While
                    End If
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
#End Region

#Region "Tugla DB"
    ''' <summary>
    ''' Adds a brick type with three Single dimensions. The name goes in as a parameter; the
    ''' dimensions are written into the SQL text.
    ''' </summary>
    Sub AddTuglaTip(ByVal Cins As String, ByVal En As Single, ByVal Boy As Single, ByVal Yukseklik As Single)
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            ' Str always formats with a period as the decimal separator and a leading space for
            ' non-negative numbers, so 2.5 becomes " 2.5" whatever the current culture. This keeps
            ' the SQL parsable where the culture uses a comma as its separator.
            With New OleDb.OleDbCommand("INSERT INTO Tuglalar (Cins, En, Boy, Yukseklik) VALUES (?, " & Str(En) & ", " & Str(Boy) & ", " & Str(Yukseklik) & ")", cn)
                .Parameters.AddWithValue("?", If(Cins, ""))
                cn.Open()
                .ExecuteNonQuery()
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every Tuglalar row with that Cins.
    ''' </summary>
    Sub RemoveTuglaTip(ByVal Cins As String)
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("DELETE FROM Tuglalar WHERE Cins = ?", cn)
                .Parameters.AddWithValue("?", If(Cins, ""))
                cn.Open()
                .ExecuteNonQuery()
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' True if any Tuglalar row has this Cins, otherwise the default False.
    ''' </summary>
    Function TuglaTipExist(ByVal Cins As String) As Boolean
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From Tuglalar", cn)
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If DBRead(Rd("Cins")) = Cins Then
                        TuglaTipExist = True
                        Exit While
                    End If
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns every brick type name in reader order, unsorted.
    ''' </summary>
    Function GetTuglalar() As ArrayList
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From Tuglalar", cn)
                GetTuglalar = New ArrayList
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    GetTuglalar.Add(DBRead(Rd("Cins")))
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' TuglaEn, TuglaBoy and TuglaYukseklik each rescan the table for the first row with this Cins.
    ''' A missing type or a null cell returns 0, because Nothing converts to 0 for Single.
    ''' </summary>
    Function TuglaEn(ByVal Cins As String) As Single
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From Tuglalar", cn)
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If DBRead(Rd("Cins")) = Cins Then
                        TuglaEn = DBRead(Rd("En"))
                        Exit While
                    End If
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    Function TuglaBoy(ByVal Cins As String) As Single
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From Tuglalar", cn)
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If DBRead(Rd("Cins")) = Cins Then
                        TuglaBoy = DBRead(Rd("Boy"))
                        Exit While
                    End If
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    Function TuglaYukseklik(ByVal Cins As String) As Single
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From Tuglalar", cn)
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    If DBRead(Rd("Cins")) = Cins Then
                        TuglaYukseklik = DBRead(Rd("Yukseklik"))
                        Exit While
                    End If
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
#End Region
#Region "Settings"
    ''' <summary>
    ''' Writes all 24 colour globals into the OptionsSettings row with ID 4, each as the 32-bit ARGB
    ''' integer from ToArgb. LoadSetting_FontColor reads that same row back, so both methods must
    ''' keep targeting ID 4.
    ''' </summary>
    Public Sub SaveSetting_FontColor()
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            ' The four Form1Font columns receive the text False from string concatenation, quoted
            ' for Form1Font and bare for the other three. Example: opaque red has a ToArgb value
            ' of -65536, which goes into the SQL unquoted.
            With New OleDb.OleDbCommand("UPDATE OptionsSettings SET Form1Font = '" & False & "', Form1FontItalic = " & False & ", Form1FontBold = " & False & ", Form1FontSize = " & False & ", POnColor = " & POnColor.ToArgb & ",PArkaColor = " & PArkaColor.ToArgb & ",ZOnColor = " & ZOnColor.ToArgb & ", ZArkaColor = " & ZArkaColor.ToArgb & ",XOnColor = " & XOnColor.ToArgb & ", XArkaColor = " & XArkaColor.ToArgb & ", COnColor = " & COnColor.ToArgb & ", CArkaColor = " & CArkaColor.ToArgb & ", VOnColor = " & VOnColor.ToArgb & ", VArkaColor = " & VArkaColor.ToArgb & ", BOnColor = " & BOnColor.ToArgb & ", BArkaColor = " & BArkaColor.ToArgb & ", DOnColor = " & DOnColor.ToArgb & ", DArkaColor = " & DArkaColor.ToArgb & ", KOnColor = " & KOnColor.ToArgb & ", KArkaColor = " & KArkaColor.ToArgb & ", OOnColor = " & OOnColor.ToArgb & ", OArkaColor = " & OArkaColor.ToArgb & ", IOnColor = " & IOnColor.ToArgb & ", IArkaColor = " & IArkaColor.ToArgb & ", AOnColor = " & AOnColor.ToArgb & ", AArkaColor = " & AArkaColor.ToArgb & ", TOnColor = " & TOnColor.ToArgb & ", TArkaColor = " & TArkaColor.ToArgb & " WHERE ID=4", cn)
                cn.Open()
                .ExecuteNonQuery()
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the 24 colour globals from the OptionsSettings row with ID 4, using Color.FromArgb
    ''' as the inverse of ToArgb. Columns are read by position, 5 to 28, not by name. The table must
    ''' therefore keep POnColor through TArkaColor at those positions in the order
    ''' SaveSetting_FontColor lists them. If no row has ID 4, the globals keep their current values.
    ''' </summary>
    Public Sub LoadSetting_FontColor()
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            With New OleDb.OleDbCommand("Select * From OptionsSettings", cn)
                cn.Open()
                Dim Rd = .ExecuteReader
                While Rd.Read
                    ' A null cell becomes Nothing, and CInt(Nothing) is 0, which FromArgb turns
                    ' into fully transparent black. The loop has no Exit While, so if several rows
                    ' had ID 4 the last one read would win.
                    If DBRead(Rd("ID")) = 4 Then
                        'Colors
                        POnColor = Color.FromArgb(CInt(DBRead(Rd(5))))
                        PArkaColor = Color.FromArgb(CInt(DBRead(Rd(6))))
                        ZOnColor = Color.FromArgb(CInt(DBRead(Rd(7))))
                        ZArkaColor = Color.FromArgb(CInt(DBRead(Rd(8))))
                        XOnColor = Color.FromArgb(CInt(DBRead(Rd(9))))
                        XArkaColor = Color.FromArgb(CInt(DBRead(Rd(10))))
                        COnColor = Color.FromArgb(CInt(DBRead(Rd(11))))
                        CArkaColor = Color.FromArgb(CInt(DBRead(Rd(12))))
                        VOnColor = Color.FromArgb(CInt(DBRead(Rd(13))))
                        VArkaColor = Color.FromArgb(CInt(DBRead(Rd(14))))
                        BOnColor = Color.FromArgb(CInt(DBRead(Rd(15))))
                        BArkaColor = Color.FromArgb(CInt(DBRead(Rd(16))))
                        DOnColor = Color.FromArgb(CInt(DBRead(Rd(17))))
                        DArkaColor = Color.FromArgb(CInt(DBRead(Rd(18))))
                        KOnColor = Color.FromArgb(CInt(DBRead(Rd(19))))
                        KArkaColor = Color.FromArgb(CInt(DBRead(Rd(20))))
                        OOnColor = Color.FromArgb(CInt(DBRead(Rd(21))))
                        OArkaColor = Color.FromArgb(CInt(DBRead(Rd(22))))
                        IOnColor = Color.FromArgb(CInt(DBRead(Rd(23))))
                        IArkaColor = Color.FromArgb(CInt(DBRead(Rd(24))))
                        AOnColor = Color.FromArgb(CInt(DBRead(Rd(25))))
                        AArkaColor = Color.FromArgb(CInt(DBRead(Rd(26))))
                        TOnColor = Color.FromArgb(CInt(DBRead(Rd(27))))
                        TArkaColor = Color.FromArgb(CInt(DBRead(Rd(28))))
                    End If
                End While
                cn.Close()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
#End Region

#Region " Repair Tables "
    ''' <summary>
    ''' Runs DB_RepairTable on each table name returned by DB_AllTables, with log markers before and
    ''' after. DB_RepairTable catches its own errors, so a failing table is logged and the loop
    ''' moves on to the next.
    ''' </summary>
    Public Sub Db_RepairAllTables()
        Dim MyTable
        Try
            AddtoAppDebugger("****Repair All****")
            For Each MyTable In DB_AllTables()
                DB_RepairTable(CStr(MyTable))
            Next
            AddtoAppDebugger("END OF REPAIR")
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lists user tables by asking the connection for its "tables" schema, logging every column of
    ''' every schema row along the way. The result holds the TABLE_NAME value of each row. The list
    ''' is created before the connection opens, so a failure returns an empty or partial list rather
    ''' than Nothing.
    ''' </summary>
    Public Function DB_AllTables() As ArrayList
        Try
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            DB_AllTables = New ArrayList
            Dim dataT As System.Data.DataTable
            Dim i As Integer
            Dim ii As Integer
            Dim LogLine As String
            Dim RestrictionArr(3) As String

            cn.Open()

            ' Set array values with the TABLE_NAME and the TABLE_TYPE constraints
            RestrictionArr(0) = Nothing
            RestrictionArr(1) = Nothing
            RestrictionArr(2) = Nothing
            ' The four restrictions follow the OLE DB tables schema order: catalog, schema, table
            ' name, table type. Only the type is fixed, to "TABLE", so views and system tables are
            ' left out.
            RestrictionArr(3) = "TABLE"

            ' Returns an OLE DB schema information
            dataT = cn.GetSchema("tables", RestrictionArr)

            AddtoAppDebugger("Row Count:" & dataT.Rows.Count)
            AddtoAppDebugger("Column Count:" & dataT.Columns.Count)

            ' Column 2 of the tables schema is TABLE_NAME. That is why only the ii = 2 cell is
            ' added to the result, while every cell goes into the log line.
            For i = 0 To dataT.Rows.Count - 1
                LogLine = ""
                For ii = 0 To dataT.Columns.Count - 1
                    LogLine &= ii.ToString & "." & dataT.Columns(ii).ToString & " = " & DBRead(dataT.Rows(i)(ii) & "|")
                    If ((ii = 2) And (Not IsNothing(DBRead(dataT.Rows(i)(ii))))) Then DB_AllTables.Add(DBRead(dataT.Rows(i)(ii)))
                Next
                AddtoAppDebugger(LogLine)
            Next i

            ' Closes connection.
            cn.Close()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Normalises capitalisation in the cells of one table and writes the changes back. Fill loads
    ''' the whole table into a DataSet. Each cell goes through BasHarfiBuyut unless its column name
    ''' contains "birim", and through BasHarfiKucult when the name contains "class". A command
    ''' builder then generates the UPDATE, and Update sends the modified rows. The adapter opens and
    ''' closes the connection itself during Fill and Update.
    ''' </summary>
    Public Sub DB_RepairTable(ByVal TableName As String)
        Try
            Dim ii As Integer
            Dim jj As Integer
            Dim sText As String
            Dim MyCommBuilder As System.Data.OleDb.OleDbCommandBuilder
            Dim MyDataSet As System.Data.DataSet
            Dim MyDataAdapter As System.Data.OleDb.OleDbDataAdapter
            Dim LogLine As String

            AddtoAppDebugger("----- BEGIN REPAIR TABLE " & TableName & " -----")
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            ' Creates new OleDbAdapter
            MyDataAdapter = New System.Data.OleDb.OleDbDataAdapter("Select * from " & TableName, cn)

            ' Creates new DataSet
            MyDataSet = New Data.DataSet

            ' Fills DataSet
            MyDataAdapter.Fill(MyDataSet, TableName)

            For ii = 0 To MyDataSet.Tables(TableName).Rows.Count - 1
                LogLine = ""
                For jj = 0 To MyDataSet.Tables(TableName).Columns.Count - 1
                    ' A null cell arrives as Nothing. BasHarfiBuyut then throws on its Length call
                    ' inside that method, which logs it and leaves sText as Nothing, and the cell
                    ' gets its null back.
                    sText = DBRead(MyDataSet.Tables(TableName).Rows(ii)(jj))
                    ' Column names are compared in lower case, so Birim, Birim2 and BIRIM are all
                    ' left out of the capitalisation. Example: "ali veli" in an Isler column
                    ' becomes "Ali Veli".
                    If Not MyDataSet.Tables(TableName).Columns(jj).ToString.ToLower.Contains("birim") Then
                        BasHarfiBuyut(True, sText)
                        LogLine &= Space(5) & sText
                        MyDataSet.Tables(TableName).Rows(ii)(jj) = IIf(sText Is Nothing, DBNull.Value, sText)
                    End If
                    ' A Class or Class2 column does not contain "birim", so it first goes through
                    ' BasHarfiBuyut above and then has the same letters lowered here. The net
                    ' effect is a lower-case first letter for each word, e.g. "Beton Is" becomes
                    ' "beton is", and such cells appear twice in the log line.
                    If MyDataSet.Tables(TableName).Columns(jj).ToString.ToLower.Contains("class") Then
                        BasHarfiKucult(True, sText)
                        LogLine &= Space(5) & sText
                        MyDataSet.Tables(TableName).Rows(ii)(jj) = IIf(sText Is Nothing, DBNull.Value, sText)
                    End If
                Next
                ' The log line holds each processed cell after normalisation, each preceded by
                ' five spaces.
                AddtoAppDebugger(LogLine)
            Next

            ' Create a Command Builder object for the data adapter
            MyCommBuilder = New System.Data.OleDb.OleDbCommandBuilder(MyDataAdapter)
            ' GetUpdateCommand needs key information from the SELECT. For a table without a
            ' primary key the builder throws here, and the catch logs it before any row is
            ' written.
            AddtoAppDebugger("Update Command:" & MyCommBuilder.GetUpdateCommand.CommandText)

            ' Change the data adapter update command
            ' to the command generated by the Command Builder object
            MyDataAdapter.UpdateCommand = MyCommBuilder.GetUpdateCommand

            ' Save the changes made to the DataSet to the database
            MyDataAdapter.Update(MyDataSet, TableName)
            cn.Close()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Diagnostic helper: fills a DataSet from the table, then logs the DELETE, UPDATE and INSERT
    ''' statements the command builder generates for it. Nothing is written to the database.
    ''' </summary>
    Public Sub DB_OleDbCommandHelp(ByVal TableName As String)
        Try
            AddtoAppDebugger("----- Commands Of " & TableName & " -----")
            ' Creates new OleDbConnection
            Dim cn As New OleDb.OleDbConnection(MyDB1Conn)
            ' Creates new OleDbAdapter
            Dim MyDataAdapter As New OleDb.OleDbDataAdapter("Select * from " & TableName, cn)
            ' Creates new DataSet
            Dim MyDataSet As New Data.DataSet
            MyDataAdapter.Fill(MyDataSet, TableName)
            ' Creates new OleDbCommandBuilder
            Dim MyCommBuilder As New OleDb.OleDbCommandBuilder(MyDataAdapter)
            AddtoAppDebugger("Delete Command : " & MyCommBuilder.GetDeleteCommand.CommandText)
            AddtoAppDebugger("Update Command : " & MyCommBuilder.GetUpdateCommand.CommandText)
            AddtoAppDebugger("Insert Command : " & MyCommBuilder.GetInsertCommand.CommandText)
            cn.Close()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds sText one character at a time. It upper-cases the first character and, when
    ''' AllowSpace is True, every character that follows a space, copying all others unchanged.
    ''' Example: "yeni   beton" gives "Yeni   Beton" with AllowSpace and "Yeni   beton" without it.
    ''' </summary>
    Public Sub BasHarfiBuyut(ByVal AllowSpace As Boolean, ByRef sText As String)
        Dim ii As Long
        Dim jj As Long
        Dim cc As Char
        Dim vv As String
        Try
            vv = ""
            If AllowSpace Then
                jj = sText.Length
                For ii = 1 To jj
                    ' Mid uses 1-based positions, hence the loop from 1 to the length. An empty
                    ' string skips the loop and comes back as "".
                    cc = Mid(sText, ii, 1)
                    If ii = 1 Then cc = Char.ToUpper(cc)
                    If ii > 1 Then
                        If Mid(sText, ii - 1, 1) = " " Then
                            cc = Char.ToUpper(cc)
                        End If
                    End If
                    vv &= cc
                Next
            Else
                jj = sText.Length
                For ii = 1 To jj
                    cc = Mid(sText, ii, 1)
                    If ii = 1 Then cc = Char.ToUpper(cc)
                    vv &= cc
                Next
            End If
            ' sText is assigned only after the loop finishes, so an exception leaves the caller's
            ' string unchanged.
            sText = vv
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
            AddtoAppDebugger("EXECPTIN:" & ex.Source & "." & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of BasHarfiBuyut using Char.ToLower: only the first character and characters after a
    ''' space are lowered. With AllowSpace True, "ABC DEF" becomes "aBC dEF".
    ''' </summary>
    Public Sub BasHarfiKucult(ByVal AllowSpace As Boolean, ByRef sText As String)
        Dim ii As Long
        Dim jj As Long
        Dim cc As Char
        Dim vv As String
        Try
            vv = ""
            If AllowSpace Then
                jj = sText.Length
                For ii = 1 To jj
                    cc = Mid(sText, ii, 1)
                    If ii = 1 Then cc = Char.ToLower(cc)
                    If ii > 1 Then
                        If Mid(sText, ii - 1, 1) = " " Then
                            cc = Char.ToLower(cc)
                        End If
                    End If
                    vv &= cc
                Next
            Else
                jj = sText.Length
                For ii = 1 To jj
                    cc = Mid(sText, ii, 1)
                    If ii = 1 Then cc = Char.ToLower(cc)
                    vv &= cc
                Next
            End If
            ' As in BasHarfiBuyut, a failure before this line leaves the caller's sText as it was.
            sText = vv
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
            AddtoAppDebugger("EXECPTIN:" & ex.Source & "." & ex.Message)
        End Try
    End Sub

#End Region

End Module
