Option Explicit On
Option Infer Off
Imports System.IO
Imports System.Security.Cryptography

Public Module SecureMe
    Public MyCPUID As String

    ''' <summary>
    ''' Runs when the module is first used, so the WMI query for the C: volume serial happens before
    ''' any member of the module is called.
    ''' </summary>
    Friend MyHDID As String = GetHDSerial()

    Private Winpath = Environ("windir")
    ''' <summary>
    ''' The license record lives in the Windows directory under a fixed file name, and every read
    ''' and write in the module uses this one path.
    ''' </summary>
    Private KeyPath As String = Winpath & "/SELVELIO.ini"

#Region "Obfuscated private variables"
    Public MyProduct As New Product

#End Region

#Region "Hard Disk Seri Numarasını Al"
    ''' <summary>
    ''' Asks WMI for logical disk C: and returns its VolumeSerialNumber property as text.
    ''' </summary>
    Private Function GetHDSerial() As String
        Dim drive As New System.Management.ManagementObject("Win32_LogicalDisk.DeviceID=""C:""")
        Dim propertyFreeSpace As System.Management.PropertyData = drive.Properties("VolumeSerialNumber")
        Return propertyFreeSpace.Value.ToString
    End Function

#End Region

#Region "İşlemci Kimliği Bul"
    ''' <summary>
    ''' Returns the ProcessorId of the first processor WMI enumerates; on the second instance it
    ''' returns at once, and with no instances it returns an empty string.
    ''' </summary>
    Private Function GetCPUId() As String

        Dim strProc As String = String.Empty
        'and enumerate again through the collection. 
        'We just get the first CPU Id available.
        Dim clsproc As New System.Management.ManagementClass("Win32_Processor")
        Dim moc As System.Management.ManagementObjectCollection = clsproc.GetInstances
        Dim mo As System.Management.ManagementObject
        Dim strDiskID As String = String.Empty
        For Each mo In moc
            If strProc = String.Empty Then
                strProc = mo.Properties("ProcessorId").Value.ToString
            Else 'Perhaps a dual processor installed
                Return strProc
            End If
        Next
        Return strProc
    End Function

#End Region

#Region "AKTİVASYON KODU ÜRET"
    ''' <summary>
    ''' Maps each character to Chr(255 minus its code), for example "A" (65) becomes Chr(190);
    ''' applying it twice gives back the original, which is why Dec only calls Enc.
    ''' </summary>
    Private Function Enc(ByRef Tex As String) As String
        Dim X As Short
        For X = 1 To Len(Tex)
            Enc &= Chr(255 - Asc(Mid(Tex, X, 1)))
        Next
    End Function

    Private Function Dec(ByRef Tex As String) As String
        Dec = Enc(Tex)
    End Function

    ''' <summary>
    ''' Reads the id as hex pairs and appends each pair's decimal value as text, e.g. "0A1F" gives
    ''' "10" then "31", so "1031"; TRUEEVALCODE uses the same steps on MyCPUID.
    ''' </summary>
    Public Function EVAL_GENERATOR(ByVal pCPUID As String) As String
        'Erişim Kodu 
        Dim X As Integer
        For X = 1 To Len(pCPUID) Step 2
            EVAL_GENERATOR &= Hex2Int(Mid(pCPUID, X, 2))
        Next
    End Function

    ''' <summary>
    ''' Right(hx, Len(hx)) is the whole string, and the "&amp;H" prefix makes CInt parse it as hex;
    ''' Hex2Int then turns the character back into its code, so "1F" yields 31.
    ''' </summary>
    Public Function Hex2Chr(ByRef hx As String) As String
        ' &H hex işareti için kullanılıyor
        Hex2Chr = Chr(CInt("&H" & Right(hx, Len(hx))))
    End Function

    Public Function Hex2Int(ByRef hx As String) As Integer
        Hex2Int = Asc(Hex2Chr(hx))
    End Function
#End Region

#Region "LİSANS KONTROL"

    Private Function FileExist() As Boolean
        ' Dir returns an empty string when no file matches the path.
        If Dir(KeyPath) = "" Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' With no license file it writes a trial record; otherwise it reads the record and checks it
    ''' in this order: CPU id match, clock moved back, expiry, stored code. It then stamps today and
    ''' writes the record back. MyCPUID is set first because TRUEEVALCODE reads it.
    ''' </summary>
    Public Sub CheckKey()

        MyCPUID = GetCPUId()
        If Not FileExist() Then
            MyProduct.CPUID = MyCPUID
            MyProduct.COMPANY = "DRANONIA"
            MyProduct.EVALCODE = MyProduct.TRUEEVALCODE()
            If Today.Month = 12 Then
                ' In December the trial ends on the same day in January of the next year, except
                ' that day 31 becomes 21, e.g. Dec 31 gives Jan 21.
                MyProduct.ENDDATE = New Date(Today.Year + 1, 1, IIf(Today.Day = 31, Today.Day - 10, Today.Day), 0, 0, 0, 0, DateTimeKind.Local).ToBinary
            Else
                ' Day 31 becomes 21, and the day is then clamped to the next month's length, e.g.
                ' Jan 30 gives Feb 28 (or 29), and Jan 31 gives Feb 21.
                MyProduct.ENDDATE = New Date(Today.Year, Today.Month + 1, Math.Min(CInt(IIf(Today.Day = 31, Today.Day - 10, Today.Day)), Date.DaysInMonth(Today.Year, Today.Month + 1)), 0, 0, 0, 0, DateTimeKind.Local).ToBinary
            End If
            MyProduct.TODAY = Today.ToBinary
            AddtoAppDebugger("Trial Oluştu")
            WriteProductKey()
        ElseIf FileExist() Then
            ReadProductKey()
            If MyProduct.CPUID <> MyCPUID Then
                MessageBox.Show("Bilgisayarda tanımlı olan ürün anahtarı bu bilgisayara ait değil" & vbCrLf & _
                                "Bu hata illegal ürün anahtarı kopyalandığı zaman ortaya çıkar veya işlemci değiştirildiği zaman ortaya çıkar.", _
                                "Program Çalıştırılamıyor", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Application.Exit()
            End If

            ' A stored last-run date later than today means the system clock was set back, so the
            ' user must enter the code derived from this machine's CPU id.
            If MyProduct.TODAY > New Date(Today.Year, Today.Month, Today.Day).ToBinary Then
                Dim XXX As String = InputBox("Bilgisayarda tarih değişikliği olmuştur." & vbCrLf & _
                                             "Bilgisayar Aktivasyon kodunuz: '" & MyCPUID & "' dir. Lütfen bu numara ile bir ürün anahtarı edininiz.", _
                                             "Program Çalıştırılamıyor")
                If XXX = MyProduct.TRUEEVALCODE() Then
                    MessageBox.Show("Ürün anahtarı uygun, bir daha bu hata ile karşılaşmayacaksınız.", "Proram Çalıştırılıyor", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    MyProduct.CPUID = MyCPUID
                    MyProduct.COMPANY = "DRANONIA"
                    MyProduct.EVALCODE = MyProduct.TRUEEVALCODE()
                    ' DateSerial rolls over invalid days, so a key entered on Feb 29 runs until
                    ' Mar 1 of the next year.
                    MyProduct.ENDDATE = DateSerial(Today.Year + 1, Today.Month, Today.Day).ToBinary
                    MyProduct.TODAY = New Date(Today.Year, Today.Month, Today.Day).ToBinary
                    AddtoAppDebugger("Gerçek Ürün Oluştu")
                    WriteProductKey()
                Else
                    MessageBox.Show("Hatalı Ürün Anahtarı", "Proram Çalıştırılamıyor", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    Application.Exit()
                End If
            End If

            ' An end date already passed means the license has expired and needs the same
            ' CPU-derived code to be renewed for a year.
            If MyProduct.ENDDATE < Today.ToBinary Then
                Dim XXX As String = InputBox("Bilgisayarda tanımlı olan ürün anahtarının kullanım süresi dolmuştur." & vbCrLf & _
                                             "Bilgisayar Aktivasyon kodunuz: '" & MyCPUID & "' dir. Lütfen bu numara ile bir ürün anahtarı edininiz.", _
                                             "Program Çalıştırılamıyor")
                If XXX = MyProduct.TRUEEVALCODE() Then
                    MessageBox.Show("Ürün Anahtarı Uygun, bir daha bu hata ile karşılaşmayacaksınız.", "Proram Çalıştırılıyor", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    MyProduct.CPUID = MyCPUID
                    MyProduct.COMPANY = "DRANONIA"
                    MyProduct.EVALCODE = MyProduct.TRUEEVALCODE()
                    MyProduct.ENDDATE = DateSerial(Today.Year + 1, Today.Month, Today.Day).ToBinary
                    MyProduct.TODAY = Today.ToBinary
                    AddtoAppDebugger("Gerçek Ürün Oluştu")
                    WriteProductKey()
                Else
                    MessageBox.Show("Hatalı Ürün Anahtarı", "Proram Çalıştırılamıyor", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    Application.Exit()
                End If

            End If

            ' The stored code must equal the one recomputed from the current CPU id.
            If MyProduct.EVALCODE <> MyProduct.TRUEEVALCODE() Then
                MessageBox.Show("Bilgisayarda tanımlı olan ürün anahtarı bu bilgisayara ait değil" & vbCrLf & _
                                "Bu hata illegal ürün anahtarı kopyalandığı zaman ortaya çıkar veya işlemci değiştirildiği zaman ortaya çıkar.", _
                                "Program Çalıştırılamıyor", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Application.Exit()
            End If

            ' Records today's date so the next start can tell whether the clock was moved back.
            MyProduct.TODAY = New Date(Today.Year, Today.Month, Today.Day).ToBinary
            WriteProductKey()
        End If

    End Sub

#End Region

#Region "Ürün File işlemleri"
    ''' <summary>
    ''' Opens the file as random access under file number 77 and reads records 1 to 5 into a fresh
    ''' Product, in the same order WriteProductKey writes them. The three strings are decoded with
    ''' Dec, and the two dates stay as DateTime.ToBinary longs.
    ''' </summary>
    Public Sub ReadProductKey()
        'OKUMAAA
        FileOpen(77, KeyPath, OpenMode.Random, OpenAccess.Read)
        MyProduct = New Product
        FileGetObject(77, MyProduct.CPUID, 1)
        FileGetObject(77, MyProduct.EVALCODE, 2)
        FileGetObject(77, MyProduct.COMPANY, 3)
        FileGetObject(77, MyProduct.ENDDATE, 4)
        FileGetObject(77, MyProduct.TODAY, 5)

        MyProduct.CPUID = Dec(MyProduct.CPUID)
        MyProduct.EVALCODE = Dec(MyProduct.EVALCODE)
        MyProduct.COMPANY = Dec(MyProduct.COMPANY)

        AddtoAppDebugger("KeyREAD")
        AddtoAppDebugger("CPUID:" & MyProduct.CPUID)
        AddtoAppDebugger("COMPANY:" & MyProduct.COMPANY)
        AddtoAppDebugger("ENDDATE:" & Date.FromBinary(MyProduct.ENDDATE).ToString())
        AddtoAppDebugger("TODAY:" & Today.ToString)

        FileClose(77)

    End Sub
    ''' <summary>
    ''' Mirrors ReadProductKey: it encodes the strings with Enc and writes the dates unchanged to
    ''' records 1 to 5 of file number 77.
    ''' </summary>
    Public Sub WriteProductKey()
        'YAZMAAA
        FileOpen(77, KeyPath, OpenMode.Random, OpenAccess.Write)

        FilePutObject(77, Enc(MyProduct.CPUID), 1)
        FilePutObject(77, Enc(MyProduct.EVALCODE), 2)
        FilePutObject(77, Enc(MyProduct.COMPANY), 3)
        FilePutObject(77, MyProduct.ENDDATE, 4)
        FilePutObject(77, MyProduct.TODAY, 5)

        AddtoAppDebugger("KeyWRITE")
        AddtoAppDebugger("CPUID:" & MyProduct.CPUID)
        AddtoAppDebugger("COMPANY:" & MyProduct.COMPANY)
        AddtoAppDebugger("ENDDATE:" & Date.FromBinary(MyProduct.ENDDATE).ToString())
        AddtoAppDebugger("TODAY:" & Today.ToString)


        FileClose(77)

    End Sub
#End Region

    ''' <summary>
    ''' Holds the license record; TODAY is the last-run date and ENDDATE the expiry, both stored as
    ''' DateTime.ToBinary values.
    ''' </summary>
    Public Structure Product

        Public CPUID As String
        Public EVALCODE As String
        Public COMPANY As String
        Public TODAY As Long
        Public ENDDATE As Long
        ''' <summary>
        ''' Uses the module-level MyCPUID and not this structure's CPUID field, so the result
        ''' matches the current machine only after CheckKey has set MyCPUID.
        ''' </summary>
        Public Function TRUEEVALCODE() As String
            Dim X As Integer
            For X = 1 To Len(MyCPUID) Step 2
                TRUEEVALCODE &= Hex2Int(Mid(MyCPUID, X, 2))
            Next
        End Function

    End Structure

End Module
