''' <summary>
''' Shifts each character of a string by a 128-entry offset table and shifts it back. Both functions
''' build the same table, with the index minus 3 at even positions and the index plus 4 at odd ones.
''' They then add or subtract the offsets in turn, so decrypting an encrypted string returns the
''' original.
''' </summary>
Module Encrypt
    Public Function ParseandEncrypt(ByVal stringd As String)
        Dim character As String
        Dim i As Integer
        Dim key(127) As Integer
        Dim x As Integer
        Dim stringc As String
        For i = 0 To 127
            If i Mod 2 = 0 Then
                key(i) = i - 3
            End If
            If i Mod 2 = 1 Then
                key(i) = i + 4
            End If
        Next i
        i = 0
        stringc = ""
        For c = 1 To Len(stringd)
            character = Mid(stringd, c, 1)
            ' Example: "A" (65) at position 0 gets offset -3 and becomes Chr(62). At position 1 it
            ' gets +5 and becomes Chr(70).
            x = Asc(character) + key(i)
            stringc = stringc + Chr(x)
            i = i + 1
            ' The key index wraps after 128 characters, so the offsets repeat on longer strings.
            If i > 127 Then i = 0
        Next c
        ParseandEncrypt = stringc

    End Function
    Public Function ParseandDecrypt(ByVal stringd As String)
        Dim character As String
        Dim i As Integer
        Dim key(127) As Integer
        Dim x As Integer
        Dim stringc As String
        For i = 0 To 127
            If i Mod 2 = 0 Then
                key(i) = i - 3
            End If
            If i Mod 2 = 1 Then
                key(i) = i + 4
            End If
        Next i
        i = 0
        stringc = ""
        For c = 1 To Len(stringd)
            character = Mid(stringd, c, 1)
            ' Subtracting the offset for the same position undoes ParseandEncrypt's shift.
            x = Asc(character) - key(i)
            stringc = stringc + Chr(x)
            i = i + 1
            If i > 127 Then i = 0
        Next c
        ParseandDecrypt = stringc

    End Function
End Module
