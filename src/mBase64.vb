''' <summary>
''' Converts text to and from Base64 through its UTF-8 bytes, and flips each character of a string
''' by XOR with 25. Neither Base64 function throws: any failure returns an empty string. HTTP_Post
''' uses Encode64 to build its MAXAUTH header value.
''' </summary>
Module mBase64
    Public Function Encode64(ByVal ltInput_Text As String) As String
        Dim lt64_Text As String = ""
        Try
            Dim utf As Byte() = System.Text.Encoding.UTF8.GetBytes(ltInput_Text)
            ' For example, "a:b" encodes as "YTpi".
            lt64_Text = Convert.ToBase64String(utf)
        Catch ex As Exception

        Finally

        End Try
        Return lt64_Text
    End Function

    Public Function Decode64(ByVal ltInput_Text As String) As String
        Dim ltPlain_Text As String = ""
        Try
            ' Input that is not valid Base64 throws here, so the result stays empty.
            Dim utf As Byte() = Convert.FromBase64String(ltInput_Text)
            ltPlain_Text = System.Text.Encoding.UTF8.GetString(utf)

        Catch ex As Exception

        Finally
        End Try
        Decode64 = ltPlain_Text
    End Function

    Public Function CALSARIX_Encryt_XOR(ByVal ltLK As String) As String
        Dim lchar As Char
        Dim lLength As Integer
        Dim loSB As New System.Text.StringBuilder(ltLK.Length)

        'Loop for whole length.
        lLength = 0
        'Xor sign '^' for chars with value 25, and put the new value in string StringBuilder
        Try

            For lLength = 0 To (ltLK.Length - 1)
                lchar = ltLK(lLength) 'Character on actual position
                ' XOR with 25 is its own inverse, so calling this twice restores ASCII text; for
                ' example, "A" (65) becomes "X" (88).
                lchar = Chr(Asc(lchar) Xor 25)
                loSB.Append(lchar)
            Next
        Catch ex As Exception
            ' A failure part-way through clears the builder, so no partly converted string is
            ' returned.
            loSB.Length = 0
        End Try

        Return loSB.ToString()
    End Function

End Module
