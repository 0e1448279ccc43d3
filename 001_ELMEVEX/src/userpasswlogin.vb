Namespace ELMEVEX
Public Class userpasswlogin

    ''' <summary>
    ''' Result of SimpleEnryptandDecrypt: Passw holds the converted text.
    ''' </summary>
    Public Structure loginuserType
        Public Passw As String
    End Structure

    ''' <summary>
    ''' Result of CheckForLicense: MAC is the machine address the licence is bound to, "" for none.
    ''' </summary>
    Public Structure Authenticate
        Public MAC As String
    End Structure

    ''' <summary>
    ''' Flips the high bit of each character code below 256 (the encoding of FrmNewRegistration's
    ''' function of the same name), so one call encodes the password stored in the user table and a
    ''' second call gives the typed text back.
    ''' </summary>
    Public Function SimpleEnryptandDecrypt(ByVal Text As String) As loginuserType
        Dim Ret As New loginuserType
        Dim Chars() As Char = (Text & "").ToCharArray()
        Dim intcount As Integer
        For intcount = 0 To Chars.Length - 1
            If AscW(Chars(intcount)) < 256 Then Chars(intcount) = ChrW(AscW(Chars(intcount)) Xor 128)
        Next
        Ret.Passw = New String(Chars)
        Return Ret
    End Function

    ''' <summary>
    ''' No licence record is held by the program, so there is nothing to check against: the answer
    ''' carries no licensed MAC and the licence is not granted.
    ''' </summary>
    Public Function CheckForLicense() As Authenticate
        Dim Auth As New Authenticate
        Auth.MAC = ""
        Return Auth
    End Function

    ''' <summary>
    ''' True only when a licensed MAC is given and it is the server's MAC (case ignored).
    ''' </summary>
    Public Function ChkMACAddress(ByVal StrLicMAC As String, ByVal StrServerMAC As String) As Boolean
        If Trim(StrLicMAC) = "" Then Return False
        Return String.Compare(Trim(StrLicMAC), Trim(StrServerMAC), True) = 0
    End Function

End Class
End Namespace
