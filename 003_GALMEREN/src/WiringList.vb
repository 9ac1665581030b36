' Keeps parallel arrays indexed 0 to 97 (label arrays ValveOnLed and ValveOnLineLed stop at 96),
' and its constructor only calls InitializeComponent.
Partial Public Class WiringList
    Dim TextboxArray(97) As TextBox
    Dim LED(97) As Byte
    Dim LEDOnLine(97) As Byte
    Dim ValveOnLed(96) As Label
    Dim ValveOnLineLed(96) As Label
    Dim ValveText(97) As Label
    Dim value As Integer
    Dim Online As Byte

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
