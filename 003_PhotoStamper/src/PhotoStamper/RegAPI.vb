' Builds a machine-bound personal code and reads it back. getPersonalCode writes each 32-bit piece
' of a locally built Longs as a base-35 number, joins them with dashes and prefixes an MD5-derived
' checksum. reversePersonalCode verifies that checksum, decodes the pieces by position and returns
' a Longs, so both sides must keep one field order and alphabet.
Imports System.Security.Cryptography
Imports system.io
Imports system.text

Namespace PhotoStamper
Module RegAPI
   ''' <summary>
   ''' The key under HKEY_LOCAL_MACHINE that holds the registered Name and Key.
   ''' </summary>
   Friend Const machineRegKey As String = "SOFTWARE\Photo Stamper"
   ''' <summary>
   ''' Position is digit value, so 'W' is 0 and 'L' is 1; reordering it changes every code.
   ''' </summary>
   Private digit As String = "WL5A2R6GBF0JQ9UCZT8XE1YI74SKHVNP3DM"
   Private Base As Short = digit.Length
   ''' <summary>
   ''' Packs four bytes big-endian per word: 1,2,3,4 become &amp;H01020304. Length must be a
   ''' multiple of four; a 16-byte MD5 hash gives four words.
   ''' </summary>
   Private Function convertBytesToUInt32(ByVal hashBytes() As Byte) As UInteger()
      Dim count As Short = (hashBytes.Length / 4) - 1
      Dim result(count) As UInteger
      For i As Short = 0 To count
         result(i) = (CUInt(hashBytes((i * 4) + 0)) << 24) Or (CUInt(hashBytes((i * 4) + 1)) << 16) Or (CUInt(hashBytes((i * 4) + 2)) << 8) Or (hashBytes((i * 4) + 3))
      Next
      Return result
   End Function
   Private Function convertUInt32ToBytes(ByVal a() As UInteger) As Byte()
      Dim result((a.Length * 4) - 1) As Byte
      For i As Short = 0 To a.Length - 1
         result((i * 4) + 0) = (a(i) And &HFF000000UI) >> 24
         result((i * 4) + 1) = (a(i) And &HFF0000UI) >> 16
         result((i * 4) + 2) = (a(i) And &HFF00UI) >> 8
         result((i * 4) + 3) = (a(i) And &HFFUI)
      Next
      Return result
   End Function
   Friend Function convertUInt64ToBytes(ByVal a() As ULong) As Byte()
      Dim result((a.Length * 8) - 1) As Byte
      For i As Short = 0 To a.Length - 1
         result((i * 8) + 0) = (a(i) And &HFF00000000000000UL) >> 56
         result((i * 8) + 1) = (a(i) And &HFF000000000000UL) >> 48
         result((i * 8) + 2) = (a(i) And &HFF0000000000UL) >> 40
         result((i * 8) + 3) = (a(i) And &HFF00000000UL) >> 32
         result((i * 8) + 4) = (a(i) And &HFF000000UL) >> 24
         result((i * 8) + 5) = (a(i) And &HFF0000UL) >> 16
         result((i * 8) + 6) = (a(i) And &HFF00UL) >> 8
         result((i * 8) + 7) = (a(i) And &HFFUL)
      Next
      Return result
   End Function
   ''' <summary>
   ''' Masks each character code with XOR 255, so "A" (65) becomes 190, and getText undoes it; with
   ''' process set, spaces are removed and text lowered first.
   ''' </summary>
   Friend Function getBytes(ByVal s As String, ByVal process As Boolean) As Byte()
      If process = True Then
         s = s.Replace(" ", "").ToLower
      End If
      Dim result(s.Length - 1) As Byte
      For i As Short = 0 To s.Length - 1
         result(i) = Asc(s(i)) Xor 255
      Next
      Return result
   End Function
   Private Function getText(ByVal a() As Byte) As String
      Dim result As String = ""
      For i As Short = 0 To a.Length - 1
         result &= Chr(a(i) Xor 255)
      Next
      Return result
   End Function
   Friend Function getPersonalCode() As String
      Dim longs As New Longs

      ' Tick values are split into 32-bit halves written in a mixed order that reversePersonalCode
      ' reads by position: fD low, pD low, wD high, pD high, wD low, fD high.
      Dim t As String = getNumber(longs.fD And &HFFFFFFFFL) & "-" & getNumber(longs.pD And &HFFFFFFFFL) & "-" & getNumber(longs.wD >> 32) & "-" & getNumber(longs.pD >> 32) & "-" & getNumber(longs.wD And &HFFFFFFFFL) & "-" & getNumber(longs.fD >> 32)
      t &= "-" & getNumber(longs.wV)

      Dim cName = longs.cN
      ' LF padding makes the masked bytes fill whole 32-bit words; "abcdef" gains two.
      While cName.Length Mod 4 > 0
         cName &= vbLf
      End While
      Dim byteCName = getBytes(cName, False)

      Dim uCName = convertBytesToUInt32(byteCName)

      For i As Short = 0 To uCName.Length - 1
         t &= "-" & getNumber(uCName(i))
      Next

      Dim buytePersonalCode = getBytes(t, False)

      Dim hash As HashAlgorithm = New MD5CryptoServiceProvider()
      Dim bHash = hash.ComputeHash(buytePersonalCode)

      Dim uHash = convertBytesToUInt32(bHash)

      ' The third word of the MD5 hash of the masked text leads the code, so reversePersonalCode
      ' can recompute it and reject altered codes.
      t = getNumber(uHash(2)) & "-" & t

      Return t
   End Function
   ''' <summary>
   ''' Base 35, least significant digit first; subtracting the remainder keeps the division exact.
   ''' 36 gives "LL", 0 gives "W".
   ''' </summary>
   Private Function getNumber(ByVal a As ULong) As String
      Dim result As String = ""
      Do
         Dim index As Long = a Mod Base
         a = (a - index) / Base
         result &= digit(index)
      Loop While a > 0
      Return result
   End Function
   ''' <summary>
   ''' Digit i weighs 35 to the power i, so "LL" is 1 + 35 = 36; a character outside the alphabet
   ''' adds nothing.
   ''' </summary>
   Friend Function reverseNumber(ByVal a As String) As ULong
      Dim weight As ULong
      Dim result As ULong = 0
      For i As Short = 0 To a.Length - 1
         weight = IIf(i = 0, 1, CType(weight * Base, ULong))
         For j As Short = 0 To Base - 1
            If digit(j) = a(i) Then
               Try
                  result += CType(weight * j, ULong)
               Catch ex As Exception

               End Try
               Exit For
            End If
         Next
      Next
      Return result
   End Function
   Friend Function reversePersonalCode(ByVal s As String) As Longs
      ' Text before the first dash is the checksum; with no dash, Substring throws.
      Dim o As Short = s.IndexOf("-")
      Dim s1 As String = s.Substring(0, o)
      s = s.Substring(o + 1)
      Dim getS() As Byte = getBytes(s, False)
      Dim hash As HashAlgorithm = New MD5CryptoServiceProvider()
      Dim bHash = hash.ComputeHash(getS)
      Dim uHash = convertBytesToUInt32(bHash)
      ' Any change to the remaining text alters the hash, raising CryptographicException.
      If getNumber(uHash(2)).Equals(s1) = False Then
         Throw New CryptographicException("Invalid Personal Code")
      End If

      Dim getArray() As String = s.Split("-")
      Dim fdLow As ULong = reverseNumber(getArray(0))
      Dim fdHigh As ULong = reverseNumber(getArray(5))
      Dim pdLow As ULong = reverseNumber(getArray(1))
      Dim pdHigh As ULong = reverseNumber(getArray(3))
      Dim wdLow As ULong = reverseNumber(getArray(4))
      Dim wdHigh As ULong = reverseNumber(getArray(2))
      Dim winVersion As UInteger = reverseNumber(getArray(6))

      ' Fields from index 7 on are name words; ten fields give three words, twelve characters.
      Dim ua(getArray.Length - 8) As UInteger
      For i As Short = 0 To ua.Length - 1
         ua(i) = reverseNumber(getArray(i + 7))
      Next

      Dim b1() As Byte = convertUInt32ToBytes(ua)
      Dim x As String = getText(b1)
      ' Dropping text from the first LF removes the padding; a name containing LF is cut there
      ' too.
      Dim i1 As Short = x.IndexOf(vbLf)
      If i1 <> -1 Then
         x = x.Substring(0, i1)
      End If
      Return New Longs(fdHigh << 32 Or fdLow, pdHigh << 32 Or pdLow, wdHigh << 32 Or wdLow, winVersion, x)
   End Function
   ''' <summary>
   ''' Three creation-time tick counts, a packed version word, and the volume serial joined to the
   ''' machine name by CR.
   ''' </summary>
   Public Class Longs
      Protected Friend fD As Long
      Protected Friend pD As Long
      Protected Friend wD As Long
      Protected Friend wV As ULong
      Protected Friend cN As String
      Public Sub New(ByVal fd_ As Long, ByVal pd_ As Long, ByVal wd_ As Long, ByVal wV_ As UInteger, ByVal cN_ As String)
         fD = fd_
         pD = pd_
         wD = wd_
         wV = wV_
         cN = cN_
      End Sub
      ''' <summary>
      ''' Reads this machine: creation ticks of the startup directory, the executable and the system
      ''' directory.
      ''' </summary>
      Public Sub New()
         fD = System.IO.Directory.GetCreationTime(Application.StartupPath).Ticks
         pD = System.IO.File.GetCreationTime(Application.ExecutablePath).Ticks
         ' Mono leaves the system directory empty; the root of the file system stands for it there.
         wD = System.IO.File.GetCreationTime(If(System.Environment.SystemDirectory = String.Empty, "/", System.Environment.SystemDirectory)).Ticks

         Dim t As String = Application.ProductVersion
         t = t.Substring(0, t.IndexOf(".", 3))

         Dim x() As String = t.Split(".")
         Dim xV, xB As Short
         xV = CType(x(0), Short)
         xB = CType(x(1), Short)
         ' One byte each for OS major, OS minor, product major and minor: OS 6.1 with product 2.3
         ' gives &H06010203.
         wV = (((Environment.OSVersion.Version.Major And &HFF) << 24) Or ((Environment.OSVersion.Version.Minor And &HFF) << 16) Or ((xV And &HFF) << 8) Or (xB And &HFF))
         cN = DriveInfo.GetSerNum & vbCr & Environment.MachineName
      End Sub
   End Class
End Module

''' <summary>
''' The volume that holds the program.
''' </summary>
Friend NotInheritable Class DriveInfo
   ''' <summary>
   ''' The volume's serial; this system names a volume by the device mounted where the program lies.
   ''' </summary>
   Friend Shared Function GetSerNum() As String
      ' Of mount entries whose mount point prefixes the startup path, the longest wins, so "/"
      ' loses to deeper mounts; First throws when none match.
      Return System.IO.File.ReadAllLines("/proc/mounts").Select(Function(line) line.Split(" "c)) _
         .Where(Function(fields) Application.StartupPath.StartsWith(fields(1))).OrderByDescending(Function(fields) fields(1).Length).First()(0)
   End Function
End Class
End Namespace
