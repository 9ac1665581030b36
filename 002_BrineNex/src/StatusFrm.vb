' A status window form whose fields are eight repeated blocks of labels, each block declared after
' a GroupBox and holding pause, rain, optino, ap, mp, percentage, Total, Days and Calendar labels
' plus four StartLabel_n fields. Thirteen loose labels and three Label arrays complete the fields.
' Construction must run InitializeComponent before any of these fields is used. Dispose releases
' the designer container and then the base form, in that order.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class StatusFrm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each block from here on repeats the same shape, with the _n suffix naming the block number
    ''' from 1 to 8. Friend makes the labels reachable from other code in the same assembly, and
    ''' WithEvents lets methods bind to their events with Handles clauses.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents StartLabel_1 As System.Windows.Forms.Label
    Friend WithEvents pauseLabel_1 As System.Windows.Forms.Label
    Friend WithEvents rainLabel_1 As System.Windows.Forms.Label
    Friend WithEvents optinoLabel_1 As System.Windows.Forms.Label
    Friend WithEvents apLabel_1 As System.Windows.Forms.Label
    Friend WithEvents mpLabel_1 As System.Windows.Forms.Label
    Friend WithEvents percentageLabel_1 As System.Windows.Forms.Label
    Friend WithEvents TotalLabel_1 As System.Windows.Forms.Label
    Friend WithEvents DaysLabel_1 As System.Windows.Forms.Label
    Friend WithEvents CalendarLabel_1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The four StartLabel fields in each block are declared in descending order but cover a run of
    ''' four numbers: block n holds 4n-3 through 4n. For example, block 3 holds 9, 10, 11 and 12,
    ''' and block 8 holds 29 to 32, so the eight blocks cover 1 to 32 with no gaps.
    ''' </summary>
    Friend WithEvents StartLabel_4 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_3 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_2 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' From here on, each block's plain LabelNN field number rises by 14 per block (15, 29, 43, 57,
    ''' 71, 85). Block 1 uses Label14 and block 8 uses Label1, so these numbers cannot be used to
    ''' find a label's block.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents pauseLabel_2 As System.Windows.Forms.Label
    Friend WithEvents rainLabel_2 As System.Windows.Forms.Label
    Friend WithEvents optinoLabel_2 As System.Windows.Forms.Label
    Friend WithEvents apLabel_2 As System.Windows.Forms.Label
    Friend WithEvents mpLabel_2 As System.Windows.Forms.Label
    Friend WithEvents percentageLabel_2 As System.Windows.Forms.Label
    Friend WithEvents TotalLabel_2 As System.Windows.Forms.Label
    Friend WithEvents DaysLabel_2 As System.Windows.Forms.Label
    Friend WithEvents CalendarLabel_2 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_8 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_7 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_6 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents pauseLabel_3 As System.Windows.Forms.Label
    Friend WithEvents rainLabel_3 As System.Windows.Forms.Label
    Friend WithEvents optinoLabel_3 As System.Windows.Forms.Label
    Friend WithEvents apLabel_3 As System.Windows.Forms.Label
    Friend WithEvents mpLabel_3 As System.Windows.Forms.Label
    Friend WithEvents percentageLabel_3 As System.Windows.Forms.Label
    Friend WithEvents TotalLabel_3 As System.Windows.Forms.Label
    Friend WithEvents DaysLabel_3 As System.Windows.Forms.Label
    Friend WithEvents CalendarLabel_3 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_12 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_11 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_10 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents pauseLabel_4 As System.Windows.Forms.Label
    Friend WithEvents rainLabel_4 As System.Windows.Forms.Label
    Friend WithEvents optinoLabel_4 As System.Windows.Forms.Label
    Friend WithEvents apLabel_4 As System.Windows.Forms.Label
    Friend WithEvents mpLabel_4 As System.Windows.Forms.Label
    Friend WithEvents percentageLabel_4 As System.Windows.Forms.Label
    Friend WithEvents TotalLabel_4 As System.Windows.Forms.Label
    Friend WithEvents DaysLabel_4 As System.Windows.Forms.Label
    Friend WithEvents CalendarLabel_4 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_16 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_15 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_14 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents pauseLabel_5 As System.Windows.Forms.Label
    Friend WithEvents rainLabel_5 As System.Windows.Forms.Label
    Friend WithEvents optinoLabel_5 As System.Windows.Forms.Label
    Friend WithEvents apLabel_5 As System.Windows.Forms.Label
    Friend WithEvents mpLabel_5 As System.Windows.Forms.Label
    Friend WithEvents percentageLabel_5 As System.Windows.Forms.Label
    Friend WithEvents TotalLabel_5 As System.Windows.Forms.Label
    Friend WithEvents DaysLabel_5 As System.Windows.Forms.Label
    Friend WithEvents CalendarLabel_5 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_20 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_19 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_18 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents pauseLabel_6 As System.Windows.Forms.Label
    Friend WithEvents rainLabel_6 As System.Windows.Forms.Label
    Friend WithEvents optinoLabel_6 As System.Windows.Forms.Label
    Friend WithEvents apLabel_6 As System.Windows.Forms.Label
    Friend WithEvents mpLabel_6 As System.Windows.Forms.Label
    Friend WithEvents percentageLabel_6 As System.Windows.Forms.Label
    Friend WithEvents TotalLabel_6 As System.Windows.Forms.Label
    Friend WithEvents DaysLabel_6 As System.Windows.Forms.Label
    Friend WithEvents CalendarLabel_6 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_24 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_23 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_22 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents pauseLabel_7 As System.Windows.Forms.Label
    Friend WithEvents rainLabel_7 As System.Windows.Forms.Label
    Friend WithEvents optinoLabel_7 As System.Windows.Forms.Label
    Friend WithEvents apLabel_7 As System.Windows.Forms.Label
    Friend WithEvents mpLabel_7 As System.Windows.Forms.Label
    Friend WithEvents percentageLabel_7 As System.Windows.Forms.Label
    Friend WithEvents TotalLabel_7 As System.Windows.Forms.Label
    Friend WithEvents DaysLabel_7 As System.Windows.Forms.Label
    Friend WithEvents CalendarLabel_7 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_28 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_27 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_26 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_25 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The eighth block keeps the same per-block field set as the seven before it. Code that loops
    ''' over blocks 1 to 8 can therefore expect a pauseLabel_8, rainLabel_8 and so on to exist.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pauseLabel_8 As System.Windows.Forms.Label
    Friend WithEvents rainLabel_8 As System.Windows.Forms.Label
    Friend WithEvents optinoLabel_8 As System.Windows.Forms.Label
    Friend WithEvents apLabel_8 As System.Windows.Forms.Label
    Friend WithEvents mpLabel_8 As System.Windows.Forms.Label
    Friend WithEvents percentageLabel_8 As System.Windows.Forms.Label
    Friend WithEvents TotalLabel_8 As System.Windows.Forms.Label
    Friend WithEvents DaysLabel_8 As System.Windows.Forms.Label
    Friend WithEvents CalendarLabel_8 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_32 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_31 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_30 As System.Windows.Forms.Label
    Friend WithEvents StartLabel_29 As System.Windows.Forms.Label
    ''' <summary>
    ''' These thirteen labels sit outside the numbered block pattern. Their names give no link to
    ''' any block, so a change to one of them does not carry over to the eight groups.
    ''' </summary>
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

    ''' <summary>
    ''' A class-level Dim is a private field. A VB upper bound of 32 gives 33 slots, indexed 0
    ''' through 32, so each of the StartLabel numbers 1 to 32 fits at its own index, leaving index 0
    ''' spare. Every slot is Nothing until code stores a Label in it.
    ''' </summary>
    Dim StartTimeLabel(32) As Label
    ''' <summary>
    ''' The upper bound of 8 gives nine slots, 0 through 8, so each of the block numbers 1 to 8 has
    ''' its own index. Slots hold Nothing until assigned.
    ''' </summary>
    Dim TotalTimeLabel(8) As Label
    ''' <summary>
    ''' Sized the same as TotalTimeLabel, with nine slots from 0 to 8. Indexing with a block number
    ''' from 1 to 8 stays in range, while 9 or higher raises an IndexOutOfRangeException.
    ''' </summary>
    Dim PrgLabel(8) As Label

    ''' <summary>
    ''' InitializeComponent must be the first call here, because the label fields are Nothing until
    ''' it runs. Any code added to this constructor that touches a label has to come after that
    ''' call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base form dispose itself even if disposing the container
        ' throws. Without it, the form's own handle and controls could be left undisposed.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects must not be touched, so the container is skipped. The Nothing check covers a
            ' form where no container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The same disposing flag is passed on so the base form follows the same managed
            ' versus finalizer rule when it releases its controls and window handle.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
