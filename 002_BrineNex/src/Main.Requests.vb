' Builds one-frame requests in the shared TxBuffer and sends them to the selected controller
' through MakeSumCheckAndsend. MakingTxBuffer puts the address, code 12 and both passwords into
' bytes 3 to 6, so callers must set bytes 7 to 9 before calling it. The display and online
' requests are skipped while WriteTimer or ReadTimer runs, which keeps the keypad's polling out of
' a bulk transfer; key presses and the reset are sent either way. SendKeyNumber throws if the key
' text is not a number from 0 to 255.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ' One-frame requests of both programs (this file is linked into GALMEREN).

    ''' <summary>
    ''' Callers fill bytes 7 to 9 first; this sets address, code 12 and the passwords and sends 9 bytes.
    ''' </summary>
    Private Sub MakingTxBuffer()
        TxBuffer(3) = Address
        TxBuffer(4) = 12 ' KeyNumber
        TxBuffer(5) = Password1
        TxBuffer(6) = Password2
        MakeSumCheckAndsend(TxBuffer, 9, Address)
    End Sub
    Public Sub DisplayRequest(ByVal Time As Integer) ' 12
        If Not WriteTimer.Enabled And Not ReadTimer.Enabled Then
            TxBuffer(7) = 12
            TxBuffer(8) = 0
            TxBuffer(9) = Convert.ToByte(Time)
            MakingTxBuffer()
        End If

    End Sub

    Public Sub TwOnLineRequest(ByVal Time As Integer) ' 13
        If Not WriteTimer.Enabled And Not ReadTimer.Enabled Then
            TxBuffer(7) = 13
            TxBuffer(8) = 0
            TxBuffer(9) = Convert.ToByte(Time)
            MakingTxBuffer()
        End If

    End Sub

    Public Sub ResetController()
        TxBuffer(3) = Address
        TxBuffer(4) = 18
        TxBuffer(5) = Password1
        TxBuffer(6) = Password2
        TxBuffer(7) = 27
        TxBuffer(8) = 0
        TxBuffer(9) = 85
        TxBuffer(10) = 112
        TxBuffer(11) = 100
        TxBuffer(12) = 97
        TxBuffer(13) = 116
        TxBuffer(14) = 101
        TxBuffer(15) = 70
        TxBuffer(16) = 87
        MakeSumCheckAndsend(TxBuffer, 16, Address)
    End Sub

    Public Sub SendKeyNumber(ByVal Keynumber As String)
        TxBuffer(7) = 17 ' SendKeyNumber
        TxBuffer(8) = 0
        TxBuffer(9) = Convert.ToByte(Keynumber)
        MakingTxBuffer()
    End Sub

End Class
