' Keeps the main window's read button and read menu item in step with this form, enabling them
' with a "Read Program Status" tooltip whenever the form is active and disabling them, with
' ReadTimer stopped, once it closes. On load the designer labels are gathered into three indexed
' arrays: 32 start-time labels, 8 total-time labels and 8 program labels, so they can be reached
' by number. resetControls blanks every label in the eight group boxes and then numbers the
' program labels 1 to 8. The load step has to run before resetControls, because resetControls
' reads PrgLabel.
Partial Public Class StatusFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This runs every time the form becomes active, not only when it is first shown, so the read
    ''' controls come back on whenever this form is brought forward again.
    ''' </summary>
    Private Sub StatusFrm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Main.ToolStripButton7.ToolTipText = "Read Program Status"
        Main.ReadFromControllerToolStripMenuItem.ToolTipText = "Read Program Status"
        Main.ReadFromControllerToolStripMenuItem.Enabled = True
        Main.ToolStripButton7.Enabled = True
    End Sub

    ''' <summary>
    ''' Undoes what Activated set: the menu entry is unticked, both read controls are disabled with
    ''' a "None" tooltip, and ReadTimer is stopped so it stops ticking once this form is gone.
    ''' </summary>
    Private Sub StatusFrm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Main.ProgramStatusToolStripMenuItem.Checked = False
        Main.ReadFromControllerToolStripMenuItem.ToolTipText = "None"
        Main.ReadFromControllerToolStripMenuItem.Enabled = False
        Main.ToolStripButton7.ToolTipText = "None"
        Main.ToolStripButton7.Enabled = False
        Main.ReadTimer.Stop()
    End Sub

    Private Sub StatusFrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateControlArray()
    End Sub

    ''' <summary>
    ''' For the start and total labels the array index is the name's suffix minus one, so
    ''' StartTimeLabel(9) holds StartLabel_10 and TotalTimeLabel(7) holds TotalLabel_8.
    ''' </summary>
    Private Sub CreateControlArray()
        StartTimeLabel(0) = StartLabel_1
        StartTimeLabel(1) = StartLabel_2
        StartTimeLabel(2) = StartLabel_3
        StartTimeLabel(3) = StartLabel_4
        StartTimeLabel(4) = StartLabel_5
        StartTimeLabel(5) = StartLabel_6
        StartTimeLabel(6) = StartLabel_7
        StartTimeLabel(7) = StartLabel_8
        StartTimeLabel(8) = StartLabel_9
        StartTimeLabel(9) = StartLabel_10

        StartTimeLabel(10) = StartLabel_11
        StartTimeLabel(11) = StartLabel_12
        StartTimeLabel(12) = StartLabel_13
        StartTimeLabel(13) = StartLabel_14
        StartTimeLabel(14) = StartLabel_15
        StartTimeLabel(15) = StartLabel_16
        StartTimeLabel(16) = StartLabel_17
        StartTimeLabel(17) = StartLabel_18
        StartTimeLabel(18) = StartLabel_19
        StartTimeLabel(19) = StartLabel_20
        StartTimeLabel(20) = StartLabel_21
        StartTimeLabel(21) = StartLabel_22
        StartTimeLabel(22) = StartLabel_23
        StartTimeLabel(23) = StartLabel_24
        StartTimeLabel(24) = StartLabel_25
        StartTimeLabel(25) = StartLabel_26
        StartTimeLabel(26) = StartLabel_27
        StartTimeLabel(27) = StartLabel_28
        StartTimeLabel(28) = StartLabel_29
        StartTimeLabel(29) = StartLabel_30
        StartTimeLabel(30) = StartLabel_31
        StartTimeLabel(31) = StartLabel_32

        TotalTimeLabel(0) = TotalLabel_1
        TotalTimeLabel(1) = TotalLabel_2
        TotalTimeLabel(2) = TotalLabel_3
        TotalTimeLabel(3) = TotalLabel_4
        TotalTimeLabel(4) = TotalLabel_5
        TotalTimeLabel(5) = TotalLabel_6
        TotalTimeLabel(6) = TotalLabel_7
        TotalTimeLabel(7) = TotalLabel_8

        ' PrgLabel order is set only by this mapping, not by the label names; Label1, for example,
        ' sits last at index 7.
        PrgLabel(0) = Label14
        PrgLabel(1) = Label15
        PrgLabel(2) = Label29
        PrgLabel(3) = Label43
        PrgLabel(4) = Label57
        PrgLabel(5) = Label71
        PrgLabel(6) = Label85
        PrgLabel(7) = Label1

    End Sub
    ''' <summary>
    ''' Every control inside the eight group boxes must be a Label, because DirectCast throws
    ''' InvalidCastException on any other control type.
    ''' </summary>
    Public Sub resetControls()
        For Each ctrl As Control In GroupBox1.Controls
            DirectCast(ctrl, Label).Text = String.Empty
            DirectCast(ctrl, Label).BackColor = Color.White
        Next

        For Each ctrl As Control In GroupBox2.Controls
            DirectCast(ctrl, Label).Text = String.Empty
            DirectCast(ctrl, Label).BackColor = Color.White
        Next

        For Each ctrl As Control In GroupBox3.Controls
            DirectCast(ctrl, Label).Text = String.Empty
            DirectCast(ctrl, Label).BackColor = Color.White
        Next

        For Each ctrl As Control In GroupBox4.Controls
            DirectCast(ctrl, Label).Text = String.Empty
            DirectCast(ctrl, Label).BackColor = Color.White
        Next

        For Each ctrl As Control In GroupBox5.Controls
            DirectCast(ctrl, Label).Text = String.Empty
            DirectCast(ctrl, Label).BackColor = Color.White
        Next

        For Each ctrl As Control In GroupBox6.Controls
            DirectCast(ctrl, Label).Text = String.Empty
            DirectCast(ctrl, Label).BackColor = Color.White
        Next

        For Each ctrl As Control In GroupBox7.Controls
            DirectCast(ctrl, Label).Text = String.Empty
            DirectCast(ctrl, Label).BackColor = Color.White
        Next

        For Each ctrl As Control In GroupBox8.Controls
            DirectCast(ctrl, Label).Text = String.Empty
            DirectCast(ctrl, Label).BackColor = Color.White
        Next

        ' Text z goes into index z - 1, so PrgLabel(0) shows "1" and PrgLabel(7) shows "8"; this
        ' depends on CreateControlArray having already filled PrgLabel.
        Dim z As Integer
        For z = 1 To 8
            PrgLabel(z - 1).Text = z.ToString
        Next

    End Sub

End Class
