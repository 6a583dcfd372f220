Imports Microsoft.VisualBasic.ControlChars
Friend Module LicenseManager

    ''' <summary>
    ''' The result is True only when both stored values differ from the "Not Registered"
    ''' placeholder. VB's And does not short-circuit, so both getters run even when the first
    ''' already returns the placeholder.
    ''' </summary>
    Public Function IsRegistered() As Boolean

        If Registration.GetRegistrationKey() <> "Not Registered" And Registration.GetRegistrationToken() <> "Not Registered" Then

            Return True

        Else

            Return False

        End If

    End Function

    ''' <summary>
    ''' Sends the receipt and key to the endpoint configured in AppSettings.AppSetting30 and reads
    ''' only the first line of the reply as the verdict. Every path shows a message box, and every
    ''' exception returns False, so callers only need to check the Boolean.
    ''' </summary>
    Public Function RegisterOnline(ByVal receiptCode As String, ByVal registrationKey As String) As Boolean

        Dim WebClient As Net.WebClient
        Dim Stream As System.IO.Stream
        Dim StreamReader As IO.StreamReader
        Dim CheckUrl As String

        Try

            ' The key goes in the name parameter and the receipt in the receipt parameter, both
            ' appended exactly as passed.
            CheckUrl = AppSettings.AppSetting30 & "?name=" & registrationKey & "&receipt=" & receiptCode

            WebClient = New Net.WebClient()

            Stream = WebClient.OpenRead(CheckUrl)

            StreamReader = New IO.StreamReader(Stream)

            ' CBool accepts text such as "True"/"False" or numbers ("1" gives True, "0" gives
            ' False). Any other reply throws and falls into the Catch, which reports it as a
            ' connection failure.
            Dim valid As Boolean = CBool(StreamReader.ReadLine())
            StreamReader.Close()

            If valid = True Then

                MsgBox("Code is Valid. " & AppSettings.ProductName & " is now Registered.", MsgBoxStyle.OkOnly)

                Return True

            Else

                MsgBox("Code is NOT Valid. " & AppSettings.ProductName & " is NOT Registered.", MsgBoxStyle.OkOnly)

                Return False

            End If

        Catch ex As Exception

            MsgBox("Failed to Register over Internet." & CrLf & _
                "Please check that your Internet connection is working and that " & AppSettings.ProductName & " is not blocked by your personal firewall." & CrLf & _
                "If Registration continues to fail, please contact " & AppSettings.VendorRegistryKey & " support.", MsgBoxStyle.Exclamation, AppSettings.ProductName & " Registration")

            Return False

        End Try

    End Function

    Private Function Make(ByVal Seed As String, ByVal UserName As String) As String

        Dim Format As String
        Dim Loop1 As Integer
        Dim Char2 As String
        Dim Char1, Venue As Integer
        Dim Code, Seed1, theChar, Seed2 As String
        Dim Valid As String = "0123456789ABCDEFGHJKLMNPQRSTUVWXYZ"

        Format = "&&&&-&&&&-&&&&-&&&&"
        ' Trim and lowercase the name
        Seed2 = LCase(Trim(UserName))
        If Len(Seed2) = 0 Then Return ""
        Venue = 0
        ' NumberOfAmpersands returns 16 for this format, so the loop produces exactly 16 serial
        ' characters.
        For Loop1 = 1 To NumberOfAmpersands(Format)
            ' Handle the divider character
            If (Venue = 4) Then
                Code = Code + "-"
                Venue = 0
            End If
            ' Get next character of the name key
            theChar = Mid(Seed2, ((Loop1 Mod Len(Seed2)) + 1), 1)
            ' Get next character of the seed
            Seed1 = Mid(Seed, ((Loop1 Mod Len(Seed)) + 1), 1)
            ' Make a throw-away value
            Char1 = ((Asc(Seed1) * Loop1 * Len(Seed) + 1) Mod Len(Valid)) + 1
            theChar = Chr(Asc(theChar) Xor Char1)
            ' This step uses the untrimmed UserName length, while the characters come from the
            ' trimmed name. The same name with extra outer spaces can therefore give a different
            ' serial.
            Char1 = ((Asc(Seed1) * Loop1 * Len(UserName) + 1) Mod Len(Valid)) + 1
            theChar = Chr(Asc(theChar) Xor Char1)
            ' Look up that value into the legal set of characters for the serial
            Char2 = ((Asc(theChar) Xor Asc(Seed1)) Mod Len(Valid)) + 1
            Code = Code & Mid(Valid, Char2, 1)
            Venue = Venue + 1
        Next
        Return Code

    End Function

    ''' <summary>
    ''' Counts "&amp;" placeholders in Format; each one stands for one generated serial character.
    ''' </summary>
    Private Function NumberOfAmpersands(ByVal Format As String) As Integer

        Dim Loop1, Count As Integer
        Count = 0
        For Loop1 = 1 To Len(Format)
            If Mid(Format, Loop1, 1) = "&" Then Count += 1
        Next
        Return Count

    End Function

End Module
