''' <summary>
''' Checks a registry value when the validate button is clicked and shows message boxes based on it.
''' goes_Load creates HKEY_CURRENT_USER\valid and sets its default value to "0". btnValidate_Click
''' then reads that value into multi, so the click depends on the load having run first.
''' </summary>
Public Class goes
    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        Dim number(11) As Integer
        Dim x As Decimal
        Dim multi As VariantType
        
        ' The empty value name reads the key's default value, and 0 is returned when that value is
        ' absent.
        multi = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\valid", "", 0))
        x = ((multi + 1.5) * multi) + 0.025
        If txt.Text = "somerandomvl" Then
            MsgBox(ParseandDecrypt(ParseandEncrypt("ydXX!if not txt is blah youfailed")), vbExclamation, "585mfg9gf")
        Else
            MsgBox(ParseandDecrypt("ydXX!if not txt is blah youfailed"), vbExclamation, "585mfg9gf")
        End If

        If x = (multi + 1.5) * multi + 0.025 Then
            ' With "0" written on load, multi is 0, which equals Nothing, so the "nope" box
            ' appears.
            If multi = Nothing Or (My.Application.Info.DirectoryPath.Length.ToString.Length = 458) Then
                MsgBox("nope", vbInformation, "sorry")
            ElseIf txt.Text <> txt.Text And False Or False Or multi = VariantType.Null Then
                txt.Text = ParseandDecrypt("")
            End If
        End If

    End Sub
    Private Sub goes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        My.Computer.Registry.CurrentUser.CreateSubKey("valid").Close()
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\valid", "", "0")
    End Sub
End Class
