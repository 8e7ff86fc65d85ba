' Holds shared application state (a date, a code, a year-month string, a number and two form-open
' flags) and general helpers: Win32 INI read/write declarations, byte-position substring
' extraction for Shift_JIS text, null-to-string conversion and SHA-1 file hashing.
Imports System.Data.SqlClient
Imports System.IO

Public Class cal
    Public Shared p_ymd As Date
End Class
Public Class common
    Public Declare Auto Function GetPrivateProfileString _
  Lib "KERNEL32.DLL" ( _
        ByVal lpAppName As String, _
        ByVal lpKeyName As String, _
        ByVal lpDefault As String, _
        ByVal lpReturnedString As System.Text.StringBuilder, _
        ByVal nSize As Integer, _
        ByVal lpFileName As String) _
As Integer

    Public Declare Auto Function WritePrivateProfileString _
   Lib "KERNEL32.DLL" ( _
         ByVal lpApplicationName As String, _
         ByVal lpKeyName As String, _
         ByVal lpString As String, _
         ByVal lpFileName As System.Text.StringBuilder) _
 As Integer


    Public Shared p_tkcd As String
    Public Shared p_ym As String
    Public Shared p_no As Integer   '面談No
    Public Shared p_form1_flg As Boolean = False 'Form起動状態
    Public Shared p_form2_flg As Boolean = False 'Form起動状態

    ''' <summary>
    ''' Sums each character's Shift_JIS byte count and keeps the character when that running total,
    ''' its last byte position, lies within in_st..in_ed inclusive; e.g. "aあb" gives totals 1, 3, 4,
    ''' so (2, 3) returns "あ".
    ''' </summary>
    Public Shared Function MidShift(in_str As String, in_st As Integer, in_ed As Integer) As String
        Dim src As String
        Dim i, byteCount, total As Integer
        Dim sb As New System.Text.StringBuilder()

        src = in_str
        For i = 0 To src.Length - 1
            byteCount = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(src.Substring(i, 1))
            total = total + byteCount
            If total >= in_st And total <= in_ed Then
                sb.Append(src.Substring(i, 1))
            End If
        Next

        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Returns ValueIfNull, or an empty string when it is omitted, for Nothing or DBNull input, and
    ''' Value.ToString otherwise.
    ''' </summary>
    Public Shared Function Nz(ByVal Value, Optional ByVal ValueIfNull = Nothing) As String
        Dim strTemp As String = ""

        Dim strNull As Object
        If ValueIfNull Is Nothing Then
            strNull = Space(0)
        Else
            strNull = ValueIfNull
        End If

        ' change strNull to nullstring or space
        '  for later concatenation.
        If IsDBNull(Value) Or Value Is Nothing Then
            strTemp = strNull
        Else
            strTemp = Value.ToString
        End If
        Return strTemp
    End Function

    ''' <summary>
    ''' FileMode.Open throws if the file is missing; the result is 40 lowercase hex characters
    ''' without dashes.
    ''' </summary>
    Public Shared Function GetFHashValue(ByVal fileName As String) As String

        Dim fs As New IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read)
        Dim sha1 As Security.Cryptography.SHA1 = Security.Cryptography.SHA1.Create()
        Dim bs As Byte() = sha1.ComputeHash(fs)
        sha1.Clear()
        fs.Close()

        Return BitConverter.ToString(bs).ToLower().Replace("-", "")
    End Function
End Class
