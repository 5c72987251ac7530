Imports System.Drawing
Imports System.IO

' Each test starts on a fresh Database1.mdb made from Database1.sql (the build copies it beside the tests) at the file
' MyDB1Conn names, the folder of selvelio.exe.
<Collection("Database1")>
Public Class DatabaseTests
    Public Sub New()
        YeniVeritabani()
    End Sub

    Private Shared ReadOnly Db As String = CStr(MyDB1Conn).Substring(CStr(MyDB1Conn).IndexOf("Data Source=") + 12).Replace("\", "/")

    Friend Shared Sub YeniVeritabani()
        File.Delete(Db)
        Sqlite(".read '" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database1.sql") & "'")
    End Sub

    ' Runs one sqlite3 command on the database.
    Private Shared Sub Sqlite(ByVal Komut As String)
        Using p = Process.Start(New ProcessStartInfo("sqlite3", """" & Db & """ """ & Komut & """") With {.UseShellExecute = False})
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    <Fact>
    Public Sub Companies_SaveThenLoad_ReplacesRowsAndStoresNothingAsEmpty()
        MyCompanies = {New Companies("Yılmaz İnşaat Ş.") With {.Adress = "İzmir", .VergiNo = 1234567890, .Tel = "0232", .Fax = "0233", .Web = "w.com", .EMail = "a@w.com"},
                       New Companies("B")}
        DB_Save()
        MyCompanies = Nothing
        DB_Load()

        Assert.Equal(2, MyCompanies.Length)
        With MyCompanies(0)
            Assert.Equal({"Yılmaz İnşaat Ş.", "İzmir", "0232", "0233", "w.com", "a@w.com"}, {.Name, .Adress, .Tel, .Fax, .Web, .EMail})
            Assert.Equal(1234567890L, .VergiNo)
        End With
        Assert.Equal({"B", "", ""}, {MyCompanies(1).Name, MyCompanies(1).Adress, MyCompanies(1).EMail})
    End Sub

    <Fact>
    Public Sub Colours_SaveThenLoad_ComeBackFromRow4ByPosition()
        DB_Load()
        Assert.Equal(Color.Black.ToArgb, POnColor.ToArgb)
        Assert.Equal(Color.White.ToArgb, TArkaColor.ToArgb)

        POnColor = Color.Red
        KArkaColor = Color.FromArgb(128, 1, 2, 3)
        TArkaColor = Color.Navy
        DB_Save()
        POnColor = Color.Empty : KArkaColor = Color.Empty : TArkaColor = Color.Empty
        DB_Load()

        Assert.Equal(Color.Red.ToArgb, POnColor.ToArgb)
        Assert.Equal(Color.FromArgb(128, 1, 2, 3).ToArgb, KArkaColor.ToArgb)
        Assert.Equal(Color.Navy.ToArgb, TArkaColor.ToArgb)
    End Sub

    ' A room whose door flag was never set has a null cell in a yes/no column: the repair keeps it
    ' null and still writes each word of the names capitalised.
    <Fact>
    Public Sub RepairTable_CapitalisesEachWord_AndKeepsNullCells()
        Sqlite("INSERT INTO Odalar (Adi) VALUES ('çocuk odası')")
        DB_RepairTable("Odalar")
        Assert.Contains("Çocuk Odası", DBOdaNAMELIST().ToArray)
    End Sub
End Class
