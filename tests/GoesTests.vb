' Drives the goes form and the registry value HKEY_CURRENT_USER\valid, recording the message boxes
' that a validation shows. A Windows Forms Timer ticking every 100 ms runs inside whatever message
' loop is active, so it can close forms that would otherwise block the test. Validate shows the
' form, types into txt, clicks btnValidate and collects each box's caption and msgbox_text.
Imports System.Reflection
Imports System.Windows.Forms
Imports Microsoft.Win32

Public Class GoesTests
    Private Const Valid As String = "HKEY_CURRENT_USER\valid"
    Private Const Hidden As String = "ydXX!if not txt is blah youfailed"

    <Fact>
    Public Sub StartShowsGoesWhoseLoadResetsValid()
        ' The value is stored as 7, so reading 0 afterwards shows that loading goes reset it.
        Registry.SetValue(Valid, "", "7")
        Dim seen As String = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim main = Application.OpenForms.OfType(Of goes).FirstOrDefault()
                If main IsNot Nothing Then
                    timer.Stop()
                    seen = main.Text & ": " & Registry.GetValue(Valid, "", Nothing)
                    main.Close()
                End If
            End Sub
        timer.Start()
        ' Run blocks until the tick closes goes.
        Global.app14.My.MyProject.Application.Run(New String() {})
        Assert.Equal("Validate: 0", seen)
    End Sub

    <Fact>
    Public Sub ValidateExpectedTextShowsTheRoundTripThenNope()
        Assert.Equal({"585mfg9gf: " & Hidden, "sorry: nope"}, Validate("somerandomvl"))
    End Sub

    <Fact>
    Public Sub ValidateOtherTextShowsTheDecryptedConstantThenNope()
        Assert.Equal({"585mfg9gf: " & ParseandDecrypt(Hidden), "sorry: nope"}, Validate(""))
    End Sub

    <Fact>
    Public Sub ValidateWithValidOneEmptiesTheTextInsteadOfNope()
        Dim form = Global.app14.My.MyProject.Forms.goes
        ' The action runs after Show, so the value 1 is set after goes has loaded and before the
        ' click, and only one box is expected.
        Assert.Equal({"585mfg9gf: " & ParseandDecrypt(Hidden)}, Validate("other", Sub() Registry.SetValue(Valid, "", "1")))
        Assert.Equal("", form.txt.Text)
    End Sub

    ' Shows the program's form, types text, clicks Validate, and returns each message box's caption and text in order.
    Private Shared Function Validate(text As String, Optional afterLoad As Action = Nothing) As String()
        Dim form = Global.app14.My.MyProject.Forms.goes
        Dim boxes As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms
                    If box IsNot form Then
                        ' The first open form other than goes is taken as the box, and its
                        ' non-public msgbox_text field is read by reflection.
                        boxes.Add(box.Text & ": " & box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                        box.Close()
                        Exit For
                    End If
                Next
            End Sub
        form.Show()
        afterLoad?.Invoke()
        form.txt.Text = text
        timer.Start()
        form.btnValidate.PerformClick()
        timer.Dispose()
        form.Close()
        Return boxes.ToArray()
    End Function
End Class
