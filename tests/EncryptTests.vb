''' <summary>
''' Pins ParseandEncrypt's output for one input and checks that ParseandDecrypt reverses it on
''' 180-character text.
''' </summary>
Public Class EncryptTests
    <Fact>
    Public Sub EncryptShiftsByTheKeyAndDecryptUndoesItPastTheKeysEnd()
        Assert.Equal("^gb", ParseandEncrypt("abc"))
        Dim text = String.Concat(Enumerable.Repeat("Validate ", 20))
        Assert.Equal(text, ParseandDecrypt(ParseandEncrypt(text)))
    End Sub
End Class
