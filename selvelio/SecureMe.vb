''' <summary>
''' Enforces a per-machine licence kept in a small random-access file in the Windows folder.
''' CheckKey is the entry point: it reads the processor ID into MyCPUID, then either writes a trial
''' record ending about one month out, or reads the existing record and checks it against this
''' processor, the clock and the end date. Strings in the file pass through Enc and Dec, while the
''' dates are stored as DateTime.ToBinary values. The expected activation code is derived from
''' MyCPUID, so MyCPUID must be set before TRUEEVALCODE runs.
''' </summary>
Public Module SecureMe
    ''' <summary>
    ''' Runs a WMI query for the C: volume serial number once, when the module is first initialized.
    ''' </summary>
    Friend MyHDID As String = GetHDSerial()
    Private Winpath = Environ("windir")
    Private KeyPath As String = Winpath & "/SELVELIO.ini"
    Public MyCPUID As String
    Public MyProduct As Product
    Public Structure Product
        Public CPUID As String
        Public EVALCODE As String
        Public COMPANY As String
        Public TODAY As Long
        Public ENDDATE As Long
        ''' <summary>
        ''' Converts each two-hex-digit pair of MyCPUID (not this structure's CPUID field) to its
        ''' decimal value and concatenates them, e.g. "1F3A" gives "31" &amp; "58" = "3158".
        ''' </summary>
        Public Function TRUEEVALCODE() As String
            Dim X As Integer
            Dim temp As String
            For x = 1 To Len(MyCPUID) Step 2
                temp = temp & Hex2Int(Mid(MyCPUID, x, 2))
            Next
            Return (temp)
        End Function
    End Structure
    Private Function GetHDSerial() As String
        Dim disk As System.Management.ManagementObject = New _
            System.Management.ManagementObject("Win32_LogicalDisk.DeviceID=""C:""")
        Dim diskSerial As System.Management.PropertyData = _
            disk.Properties("VolumeSerialNumber")
        Return diskSerial.Value.ToString
    End Function
    ''' <summary>
    ''' Returns the ProcessorId of the first processor WMI reports; the loop exits once a non-empty
    ''' value is held, and an empty string is returned if none is found.
    ''' </summary>
    Private Function GetCPUId() As String
        Dim mc As System.Management.ManagementClass = New _
            System.Management.ManagementClass("Win32_Processor")
        Dim moc As System.Management.ManagementObjectCollection = _
            mc.GetInstances()
        Dim CPUID1 As String
        CPUID1 = String.Empty
        For Each m As System.Management.ManagementObject In moc
            If CPUID1 = String.Empty Then
                CPUID1 = m.Properties("ProcessorId").Value.ToString
            Else
                Exit For
            End If
        Next
        Return CPUID1
    End Function
    ''' <summary>
    ''' Replaces each character code c with 255 - c, e.g. "A" (65) becomes code 190; applying it
    ''' twice restores the text, which is why Dec simply calls Enc.
    ''' </summary>
    Private Function Enc(ByRef Tex As String) As String
        Dim X As Int16, Y As String
        For X = 1 To Len(Tex)
            Y = Y & Chr(255 - Asc(Mid(Tex, X, 1)))
        Next
        Return (Y)
    End Function
    Private Function Dec(ByRef Tex As String) As String
        Return Enc(Tex)
    End Function
    ''' <summary>
    ''' Same pairwise conversion as TRUEEVALCODE, but on a caller-supplied ID rather than this
    ''' machine's MyCPUID.
    ''' </summary>
    Public Function EVAL_GENERATOR(ByVal pCPUID As String) As String
        Dim X As Integer
        Dim temp As String
        For x = 1 To Len(pCPUID) Step 2
            temp = temp & Hex2Int(Mid(pCPUID, x, 2))
        Next
        Return (temp)
    End Function
    ''' <summary>
    ''' Right(hx, Len(hx)) returns all of hx, so the whole string is parsed as hex into a character;
    ''' Hex2Int takes that code back with Asc.
    ''' </summary>
    Public Function Hex2Chr(ByRef hx As String) As String
        Return (Chr(CInt("&H" & Microsoft.VisualBasic.Right(hx, Len(hx)))))
    End Function
    Public Function Hex2Int(ByRef hx As String) As Integer
        Return (Asc(Hex2Chr(hx)))
    End Function
    Private Function FileExist() As Boolean
        If Dir(KeyPath) = "" Then
            Return False
        Else
            Return True
        End If
    End Function
    Public Sub CheckKey()
        MyCPUID = GetCPUId()
        Dim KResult, MKResult As String
        If Not FileExist() Then
            MyProduct.CPUID = MyCPUID
            MyProduct.COMPANY = "SYBEVEX"
            MyProduct.EVALCODE = MyProduct.TRUEEVALCODE
            ' Trial end is the same day next month, with day 31 moved to 21 and other days clamped
            ' to that month's length: 31 March gives 21 April, 30 January gives 28 or 29 February,
            ' and December rolls into January of the next year.
            If Today.Month = 12 Then
                MyProduct.ENDDATE = New DateTime(Today.Year + 1, 1, IIf(Today.Day = 31, Today.Day - 10, Today.Day), 0, 0, 0, 0, DateTimeKind.Local).ToBinary
            Else
                MyProduct.ENDDATE = New DateTime(Today.Year, Today.Month + 1, Math.Min(CInt(IIf(Today.Day = 31, Today.Day - 10, Today.Day)), DateTime.DaysInMonth(Today.Year, Today.Month + 1)), 0, 0, 0, 0, DateTimeKind.Local).ToBinary
            End If
            MyProduct.TODAY = Today.ToBinary
            AddtoAppDebugger("Trial Oluştu")
            WriteProductKey()
        ElseIf FileExist() Then
            ReadProductKey()
            ' A record written on another processor stops the application.
            If MyProduct.CPUID <> MyCPUID Then
                MessageBox.Show("Bilgisayarda tanımlı olan ürün anahtarı bu bilgisayara ait değil" & vbNewLine & "Bu hata illegal ürün anahtarı kopyalandığı zaman ortaya çıkar veya işlemci değiştirildiği zaman ortaya çıkar.", "Program Çalıştırılamıyor", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Application.Exit()
            End If
            ' A stored last-run date later than today means the clock went back; only the correct
            ' activation code lets the program continue, and it resets the record to a one-year
            ' licence.
            If MyProduct.TODAY > New DateTime(Today.Year, Today.Month, Today.Day).ToBinary Then
                KResult = InputBox("Bilgisayarda tarih değişikliği olmuştur." & vbNewLine & "Bilgisayar Aktivasyon kodunuz: '" & MyCPUID & "' dir. Lütfen bu numara ile bir ürün anahtarı edininiz.", "Program Çalıştırılamıyor")
                If KResult = MyProduct.TRUEEVALCODE Then
                    MessageBox.Show("Ürün anahtarı uygun, bir daha bu hata ile karşılaşmayacaksınız.", "Proram Çalıştırılıyor", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    MyProduct.CPUID = MyCPUID
                    MyProduct.COMPANY = "SYBEVEX"
                    MyProduct.EVALCODE = MyProduct.TRUEEVALCODE
                    MyProduct.ENDDATE = New DateTime(Today.Year + 1, Today.Month, Math.Min(Today.Day, DateTime.DaysInMonth(Today.Year + 1, Today.Month))).ToBinary
                    MyProduct.TODAY = New DateTime(Today.Year, Today.Month, Today.Day).ToBinary
                    AddtoAppDebugger("Gerçek Ürün Oluştu")
                    WriteProductKey()
                Else
                    MessageBox.Show("Hatalı Ürün Anahtarı", "Proram Çalıştırılamıyor", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Application.Exit()
                End If
            End If
            ' An expired trial or licence also needs the activation code; a correct code sets the
            ' end date one year ahead, with Math.Min turning 29 February into 28 February.
            If MyProduct.ENDDATE < Today.ToBinary Then
                MKResult = InputBox("Bilgisayarda tanımlı olan ürün anahtarının kullanım süresi dolmuştur." & vbNewLine & "Bilgisayar Aktivasyon kodunuz: '" & MyCPUID & "' dir. Lütfen bu numara ile bir ürün anahtarı edininiz.", "Program Çalıştırılamıyor")
                If MKResult = MyProduct.TRUEEVALCODE Then
                    MessageBox.Show("Ürün Anahtarı Uygun, bir daha bu hata ile karşılaşmayacaksınız.", "Proram Çalıştırılıyor", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    MyProduct.CPUID = MyCPUID
                    MyProduct.COMPANY = "PrivoTra"
                    MyProduct.EVALCODE = MyProduct.TRUEEVALCODE
                    MyProduct.ENDDATE = New DateTime(Today.Year + 1, Today.Month, Math.Min(Today.Day, DateTime.DaysInMonth(Today.Year + 1, Today.Month))).ToBinary
                    MyProduct.TODAY = Today.ToBinary
                    AddtoAppDebugger("Gerçek Ürün Oluştu")
                    WriteProductKey()
                Else
                    MessageBox.Show("Hatalı Ürün Anahtarı", "Proram Çalıştırılamıyor", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Application.Exit()
                End If
            End If
            ' Rejects records whose stored code differs from the code derived from this processor.
            If MyProduct.EVALCODE <> MyProduct.TRUEEVALCODE Then
                MessageBox.Show("Bilgisayarda tanımlı olan ürün anahtarı bu bilgisayara ait değil" & vbNewLine & "Bu hata illegal ürün anahtarı kopyalandığı zaman ortaya çıkar veya işlemci değiştirildiği zaman ortaya çıkar.", "Program Çalıştırılamıyor", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Application.Exit()
            End If
            ' Saving today's date on every run lets the next start detect a clock set backwards.
            MyProduct.TODAY = New DateTime(Today.Year, Today.Month, Today.Day).ToBinary
            WriteProductKey()
        End If
    End Sub
    Public Sub ReadProductKey()
        ' Records 1 to 5 hold CPU ID, code, company, end date and last-run date; WriteProductKey
        ' uses the same numbers, so both must change together.
        FileOpen(77, KeyPath, OpenMode.Random, OpenAccess.Read)
        MyProduct = New Product
        FileGetObject(77, MyProduct.CPUID, 1)
        FileGetObject(77, MyProduct.EVALCODE, 2)
        FileGetObject(77, MyProduct.COMPANY, 3)
        FileGetObject(77, MyProduct.ENDDATE, 4)
        FileGetObject(77, MyProduct.TODAY, 5)

        ' Only the three strings were encoded on write; the two Long dates are read as stored.
        MyProduct.CPUID = Dec(MyProduct.CPUID)
        MyProduct.EVALCODE = Dec(MyProduct.EVALCODE)
        MyProduct.COMPANY = Dec(MyProduct.COMPANY)

        AddtoAppDebugger("KeyREAD")
        AddtoAppDebugger("CPUID:" & MyProduct.CPUID)
        AddtoAppDebugger("COMPANY:" & MyProduct.COMPANY)
        AddtoAppDebugger("ENDDATE:" & DateTime.FromBinary(MyProduct.ENDDATE).ToString)
        AddtoAppDebugger("TODAY:" & Today.ToString)
        FileClose(77)
    End Sub
    Public Sub WriteProductKey()
        FileOpen(77, KeyPath, OpenMode.Random, OpenAccess.Write)
        ' Only the written copies are encoded; MyProduct itself stays plain, which is what the log
        ' lines below show.
        FilePutObject(77, Enc(MyProduct.CPUID), 1)
        FilePutObject(77, Enc(MyProduct.EVALCODE), 2)
        FilePutObject(77, Enc(MyProduct.COMPANY), 3)
        FilePutObject(77, MyProduct.ENDDATE, 4)
        FilePutObject(77, MyProduct.TODAY, 5)

        AddtoAppDebugger("KeyWRITE")
        AddtoAppDebugger("CPUID:" & MyProduct.CPUID)
        AddtoAppDebugger("COMPANY:" & MyProduct.COMPANY)
        AddtoAppDebugger("ENDDATE:" & DateTime.FromBinary(MyProduct.ENDDATE).ToString)
        AddtoAppDebugger("TODAY:" & Today.ToString)
        FileClose(77)
    End Sub
End Module
