' Shared test helper for the desktop programs; it names no program. Each test works in a fresh
' working folder (the programs' c:\SDScontroller\... names are relative there), starts the main
' form as the program does (its default instance, shown) and pumps messages on its own thread. A
' timer answers the program's message boxes, recording their text, and gives file dialogs the file
' in PickFile. Exceptions raised in handlers are collected and fail the test at Dispose.
' Use: New Ui(My.MyProject.Forms) with the program's default-instance object.
Imports System.IO
Imports System.Reflection
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Ui
    Implements IDisposable

    Public Const Root As String = "c:\SDScontroller\"
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "ui-" & Path.GetRandomFileName())
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Errors As New List(Of Exception)
    Public PickFile As String ' given to a file dialog, whose InitialDirectory the test sets to its folder
    Public Answer As DialogResult = DialogResult.OK ' given to every message box
    Private ReadOnly Forms As Object
    Private ReadOnly MainName As String
    Private ReadOnly OldFolder As String = Directory.GetCurrentDirectory()
    Private Picked As Form
    Private WithEvents Closer As New Timer With {.Interval = 50}

    Public Sub New(ByVal DefaultForms As Object, Optional ByVal MainForm As String = "Main")
        Forms = DefaultForms
        MainName = MainForm
        Directory.CreateDirectory(Folder)
        Directory.SetCurrentDirectory(Folder)
        AddHandler Windows.Forms.Application.ThreadException, AddressOf OnError
        Closer.Start()
    End Sub

    Private Sub OnError(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        Errors.Add(e.Exception)
    End Sub

    Public Function Start() As Form
        Dim m As Form = Fetch(Forms, MainName)
        m.Show()
        Pump(150)
        Return m
    End Function

    ''' <summary>Closes the main form as the user does (FormClosing runs) and drops every default instance.</summary>
    Public Sub [Stop]()
        Dim m As Form = Fetch(Forms, "m_" & MainName)
        If m IsNot Nothing AndAlso Not m.IsDisposed Then m.Close()
        Pump(50)
        For Each f As FieldInfo In Forms.GetType().GetFields()
            If f.Name.StartsWith("m_") AndAlso f.GetValue(Forms) IsNot Nothing Then
                Forms.GetType().GetProperty(f.Name.Substring(2)).SetValue(Forms, Nothing)
            End If
        Next
    End Sub

    Public Function Restart() As Form
        [Stop]()
        Return Start()
    End Function

    Public Shared Sub Pump(ByVal ms As Integer)
        Dim t As Date = Now.AddMilliseconds(ms)
        Do
            Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While Now < t
    End Sub

    ''' <summary>Calls a method (a handler by default with sender and EventArgs.Empty), public or not.</summary>
    Public Shared Function [Call](ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Dim m As MethodInfo = target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
        If args.Length = 0 And m.GetParameters().Length = 2 Then args = {target, EventArgs.Empty}
        Try
            Return m.Invoke(target, args)
        Catch ex As TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        Finally
            Pump(50)
        End Try
        Return Nothing
    End Function

    ''' <summary>Reads a field or property, public or not, declared on the type or a base type.</summary>
    Public Shared Function Fetch(ByVal target As Object, ByVal name As String) As Object
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim t As Type = target.GetType()
        Do Until t Is Nothing
            Dim f As FieldInfo = t.GetField(name, flags)
            If f IsNot Nothing Then Return f.GetValue(target)
            Dim p As PropertyInfo = t.GetProperty(name, flags)
            If p IsNot Nothing Then Return p.GetValue(target)
            t = t.BaseType
        Loop
        Throw New MissingMemberException(name)
    End Function

    Private Sub Closer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Closer.Tick
        For Each f As Form In Windows.Forms.Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.DialogResult = DialogResult.None Then
                Messages.Add(Fetch(f, "msgbox_text"))
                f.DialogResult = Answer
            ElseIf f.GetType().Name = "DialogForm" AndAlso TypeOf Fetch(f, "owner") Is FileDialog AndAlso f IsNot Picked Then
                Picked = f
                Dim d As FileDialog = Fetch(f, "owner")
                Fetch(d, "fileNameComboBox").Text = PickFile
                ' Clicked after this tick: Mono fires no tick inside a tick, and Open may show a message box.
                Dim b As Button = Fetch(d, "openSaveButton")
                f.BeginInvoke(New MethodInvoker(AddressOf b.PerformClick))
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        [Stop]()
        Closer.Stop()
        RemoveHandler Windows.Forms.Application.ThreadException, AddressOf OnError
        Directory.SetCurrentDirectory(OldFolder)
        Directory.Delete(Folder, True)
        If Errors.Count > 0 Then Throw New Exception("Raised in a handler", Errors(0))
    End Sub

End Class
