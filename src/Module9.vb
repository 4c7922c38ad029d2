' Derives a numeric machine code from the serial number of the first disk reported by
' DiskSerial.DLL, then uses it to check and store a registration code in printdskey.dat beside the
' executable. GetSerial reduces the disk serial to at most nine digits. GetReginfo and
' WriteReginfo each add 20061107 to that number, letter-encode its first four digits with
' Transasc_loop, append the digits from the sixth on and scramble the result with Transloop.
' GetReginfo compares the expected code with the file's first line, while WriteReginfo writes a
' supplied code only when it already matches, so both must keep the same derivation.
Option Strict Off
Option Explicit On
Module Module9

    ''' <summary>
    ''' Passed by reference to GetDiskSerial: three 32-character strings stored inline, followed by
    ''' four integers; field order and sizes must stay as they are for the native call to fill the
    ''' structure correctly.
    ''' </summary>
    Public Structure DISK_SERIAL
        <VBFixedString(32), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=32)> Public lpSerialNumber As String
        <VBFixedString(32), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=32)> Public lpModelNumber As String
        <VBFixedString(32), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=32)> Public lpRevisionNumber As String
        Public lBufferSize As Integer
        Public lCylinders As Integer
        Public lHeads As Integer
        Public lSectors As Integer
    End Structure
    Public Declare Function GetDiskSerial Lib "DiskSerial.DLL" (ByVal nDrive As Short, ByRef lpDiskSerial As DISK_SERIAL, ByVal lpRegNumber As String) As Integer


    Private Declare Function RegCreateKeyEx Lib "advapi32.dll" Alias "RegCreateKeyExA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByVal Reserved As Integer, ByVal lpClass As String, ByVal dwOptions As Integer, ByVal samDesired As Integer, ByVal lpSecurityAttributes As Integer, ByRef phkResult As Integer, ByRef lpdwDisposition As Integer) As Integer
    Private Declare Function RegOpenKeyEx Lib "advapi32.dll" Alias "RegOpenKeyExA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByVal ulOptions As Integer, ByVal samDesired As Integer, ByRef phkResult As Integer) As Integer
    Private Declare Function RegQueryValueEx Lib "advapi32.dll" Alias "RegQueryValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lptype As Integer, ByVal lpdata As String, ByRef lpcbdata As Integer) As Integer
    Private Declare Function RegSetValueEx Lib "advapi32.dll" Alias "RegSetValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal Reserved As Integer, ByVal dwType As Integer, ByVal lpdata As String, ByVal cbData As Integer) As Integer
    Private Declare Function RegCloseKey Lib "advapi32.dll" (ByVal hKey As Integer) As Integer

    Public Const HKEY_CLASSES_ROOT As Integer = &H80000000
    Public Const HKEY_CURRENT_USER As Integer = &H80000001

    Public Const KEY_ALL_ACCESS As Short = 63 '&H3f


    ''' <summary>
    ''' Returns the disk serial as an Integer. StrconClng turns letters into digits and drops
    ''' everything else, and the digit string is cut to nine characters so the implicit conversion
    ''' cannot exceed Integer range (at most 999999999). For serial "AB12" the digits are "1212",
    ''' giving 1212.
    ''' </summary>
    Public Function GetSerial() As Integer
        Dim wDrive As Short
        Dim DiskSerial As DISK_SERIAL
        Dim RetVal, s As String, v As Integer

        RetVal = "XXXX-XXXX-XXXX-XXXX"
        wDrive = 0


        ' Drive 0 is queried with a fixed placeholder string; a zero return counts as failure and
        ' the constant 555555555 is used, so machines where the call fails all get the same code.
        v = GetDiskSerial(wDrive, DiskSerial, RetVal)

        If v Then

            s = Trim(DiskSerial.lpSerialNumber)

            If Len(StrconClng(Trim(s))) <= 9 Then
                GetSerial = StrconClng(Trim(s))
            Else
                GetSerial = Mid(StrconClng(Trim(s)), 1, 9)

            End If

        Else

            GetSerial = 555555555

        End If

    End Function

    ''' <summary>
    ''' Returns 1 only when printdskey.dat exists and its first line equals the code expected for
    ''' this disk; otherwise returns 0. Example for serial 1212: 1212 + 20061107 = 20062319; "2006"
    ''' becomes "caag", Substring(5) gives "319" (the fifth digit is dropped), and "caag319" then
    ''' goes through Transloop.
    ''' </summary>
    Public Function GetReginfo() As Integer
        Dim zhuce1, zhuce2 As String
        Dim zhuce3 As Integer = GetSerial()
        If IO.File.Exists(Application.StartupPath & "\printdskey.dat") Then
            Dim sr As IO.Stream = IO.File.Open(Application.StartupPath & "\printdskey.dat", IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.None)
            Dim reader As New IO.StreamReader(sr)

            zhuce1 = reader.ReadLine()

            reader.Close()
            sr.Close()


            ' Since the serial is at most 999999999, the sum stays within Integer range, and it
            ' always has at least eight digits, so Substring(5) cannot fail.
            zhuce2 = Transasc_loop(Left(CStr(zhuce3 + 20061107), 4)) & CStr(zhuce3 + 20061107).Substring(5)

            zhuce2 = Transloop(zhuce2)
            If zhuce1 = zhuce2 Then

                GetReginfo = 1
            Else
                GetReginfo = 0
            End If


        Else
            GetReginfo = 0

        End If


    End Function

    ''' <summary>
    ''' Stores zhuce2 only if it equals the code GetReginfo would expect, overwriting any existing
    ''' file; returns 1 when written, 0 when rejected.
    ''' </summary>
    Public Function WriteReginfo(ByVal zhuce2 As String) As Integer

        Dim zhuce1 As String, zhuce3 As Integer
        zhuce3 = GetSerial()
        zhuce1 = Transasc_loop(Left(CStr(zhuce3 + 20061107), 4)) & CStr(zhuce3 + 20061107).Substring(5)

        zhuce1 = Transloop(zhuce1)
        If zhuce2 = zhuce1 Then

            Dim sr As IO.Stream = IO.File.Open(Application.StartupPath & "\printdskey.dat", IO.FileMode.Create, IO.FileAccess.ReadWrite, IO.FileShare.None)
            Dim sw As New IO.StreamWriter(sr)
            sw.WriteLine(zhuce2)
            sw.Close()
            sr.Close()
            WriteReginfo = 1
        Else

            WriteReginfo = 0

        End If
    End Function

    ''' <summary>
    ''' Digits are kept, A–Z and a–z become their 1-based alphabet position (so "Z" adds the two
    ''' digits "26"), and every other character is dropped; returns Nothing when nothing matches.
    ''' The Short counter makes CShort overflow for strings longer than 32767 characters.
    ''' </summary>
    Public Function StrconClng(ByVal inistr As String) As String
        Dim i As Short
        Dim ch As String

        For i = 1 To CShort(Len(inistr))
            ch = Mid(inistr, i, 1)
            If Asc(ch) > 47 And Asc(ch) < 58 Then
                StrconClng = StrconClng & ch
            ElseIf Asc(ch) > 64 And Asc(ch) < 91 Then
                StrconClng = StrconClng & Asc(ch) - 64
            ElseIf Asc(ch) > 96 And Asc(ch) < 123 Then
                StrconClng = StrconClng & Asc(ch) - 96
            End If
        Next i

    End Function

    ''' <summary>
    ''' Encodes the first four characters, each of which must be a digit, as letters: digit d
    ''' becomes the character with code 97 + d, so 0→a and 9→j, e.g. "2006" → "caag". Shorter input
    ''' is returned unchanged, and a non-digit makes CInt throw.
    ''' </summary>
    Public Function Transasc_loop(ByVal inistr As String) As String
        Dim strX As String
        If Len(inistr) < 4 Then
            Transasc_loop = inistr

        Else
            strX = Chr(CInt(Left(inistr, 1)) + 97) & Chr(CInt(Mid(inistr, 2, 1)) + 97) & Chr(CInt(Mid(inistr, 3, 1)) + 97) & Chr(CInt(Mid(inistr, 4, 1)) + 97)
            Transasc_loop = strX
        End If

    End Function

    ''' <summary>
    ''' Produces a string of the same length: for each position n, ch(n) is swapped with every
    ''' position from the last down to 0, and the current ch(n) is then emitted. Later passes reuse
    ''' the already-swapped array, so the output need not be a permutation: "abc" yields "bba".
    ''' </summary>
    Public Function Transloop(ByVal inistr As String) As String
        Dim ch(Len(inistr) - 1) As Char
        Dim n As Integer
        Dim m As Integer
        For n = 0 To CInt(Len(inistr) - 1)
            ch(n) = CChar(Mid(inistr, n + 1, 1))
        Next n

        Dim strn As String
        For n = 0 To CInt(Len(inistr) - 1)
            For m = CInt(Len(inistr) - 1) To 0 Step -1
                Dim tmp As Char
                tmp = ch(n) : ch(n) = ch(m) : ch(m) = tmp
            Next m
            strn = strn & ch(n)
        Next n
        Transloop = strn
    End Function

End Module
