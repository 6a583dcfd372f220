Public Class WebEncrypt
    Dim mv(255), key(255)

    '' Routine to take an encryption key and scramble it into the
    '' "key" array, using the supplied key.  The supplied key can
    '' be a byte array of from 1 to 256 elements.
    Public Sub RC4Initialize(ByVal strPwd)
        Dim a, b, tempSwap, intLength

        intLength = Len(strPwd)

        For a = 0 To 255
            '' fill the key list with the key we are given
            key(a) = Asc(Mid(strPwd, (a Mod intLength) + 1, 1))
            mv(a) = a
        Next

        b = 0
        ''Now we scramble the ibyte list based on the key
        For a = 0 To 255
            b = (b + mv(a) + key(a)) Mod 256
            tempSwap = mv(a)
            mv(a) = mv(b)
            mv(b) = tempSwap
        Next
    End Sub


    '' Routine to encrypt a string of plain text
    '' and return a string of cipher text
    '' (NOTE: Also reverses itself and decrypts strings of cipher text)
    Public Function EnDeCrypt(ByVal plaintxt, ByVal psw)
        Dim a, i, j, k, tempSwap, cipherby, cipher
        i = 0
        j = 0

        Call RC4Initialize(psw)

        '' for each byte in the input string
        For a = 1 To Len(plaintxt)
            'get the next byte in the key sequence
            i = (i + 1) Mod 256
            j = (j + mv(i)) Mod 256
            'scramble the byte list even more
            tempSwap = mv(i)
            mv(i) = mv(j)
            mv(j) = tempSwap

            ' get the next key stream byte k
            ' by xoring our two scrambled bytes together
            k = mv((mv(i) + mv(j)) Mod 256)
            ''XOR the input byte with the next key
            cipherby = (Asc(Mid(plaintxt, a, 1)) Xor k)

            '' add it to the output string
            cipher = cipher & Chr(cipherby)
        Next
        EnDeCrypt = cipher
    End Function

    '' Scramble a string, by shifting each char in the string
    '' up by ten positions.  NOTE: non-printable characters
    '' may be introduced.
    Public Function Scramble(ByRef Text As String) As String
        Dim a As Integer
        Dim b As Integer
        Dim C As String
        C = ""
        For b = 1 To Len(Text)
            a = Asc(Mid(Text, b, 1))
            a = a + 10
            If a > 255 Then
                a = a - 256
            End If
            C = C & Chr(a)
        Next b
        Scramble = C
    End Function

    '' Descrambles a scrambled string by shifting each
    '' char down by 10 positions.  Returns string to original
    '' if passed a scrambeld string
    Public Function UnScramble(ByRef Text As String) As String
        Dim a As Integer
        Dim b As Integer
        Dim C As String

        C = ""
        For b = 1 To Len(Text)
            a = Asc(Mid(Text, b, 1))
            a = a - 10
            If a < 0 Then
                a = 256 + a
            End If
            C = C & Chr(a)
        Next b
        UnScramble = C
    End Function
End Class
