Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Answers the modal windows that a test's call opens, as a user would: a WinForms Timer, started before
''' the call, looks through Application.OpenForms on each tick. A message box has its text kept in Messages
''' and is answered with the next of Answers (its first button when none is left); a file dialog gets the next
''' of Files in its "File name:" box and its Open/Save button pressed. Any other window goes to OnOther.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Public ReadOnly Files As New Queue(Of String)
    Public OnOther As Action(Of Form)
    ''' <summary>When set, message boxes wait until it returns True, as a user waits for another program to finish.</summary>
    Public WaitFor As Func(Of Boolean)
    Private WithEvents Clock As New Timer With {.Interval = 50}
    Private Const Hidden As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
    ' The file dialog being answered, with its name, until it closes, and the ticks since its button was pressed.
    Private Filling As Form, FillingName As String, Waited As Integer

    Public Sub New(ParamArray files As String())
        For Each f In files
            Me.Files.Enqueue(f)
        Next
        Clock.Start()
    End Sub

    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible Then Continue For
            Select Case f.GetType().Name
                Case "MessageBoxForm"
                    If WaitFor IsNot Nothing AndAlso Not WaitFor() Then Continue For
                    Messages.Add(CStr(f.GetType().GetField("msgbox_text", Hidden).GetValue(f)))
                    Dim buttons = CType(f.GetType().GetField("buttons", Hidden).GetValue(f), Button())
                    Dim pick = buttons.First(Function(b) b IsNot Nothing)
                    If Answers.Count > 0 Then
                        Dim want = Answers.Dequeue().ToString()
                        pick = buttons.First(Function(b) b IsNot Nothing AndAlso b.Text.Replace("&", "") = want)
                    End If
                    pick.PerformClick()
                Case "DialogForm"
                    Dim owner = f.GetType().GetField("owner", Hidden).GetValue(f)
                    If TypeOf owner Is FileDialog AndAlso (f Is Filling OrElse Files.Count > 0) Then
                        ' Mono makes the folder's thumbnails on a thread that waits for this one while it holds a lock, which
                        ' the Open/Save button also takes: they are stopped first, and the lock is held until the button is pressed.
                        Dim view = GetType(FileDialog).GetField("mwfFileView", Hidden).GetValue(owner)
                        Dim thumbs = view.GetType().GetField("thumbCreator", Hidden).GetValue(view)
                        Dim key = If(thumbs Is Nothing, New Object, thumbs.GetType().GetField("lockobject", Hidden).GetValue(thumbs))
                        If Not Threading.Monitor.TryEnter(key) Then Continue For
                        If thumbs IsNot Nothing AndAlso Not CBool(thumbs.GetType().GetField("stopped", Hidden).GetValue(thumbs)) Then
                            thumbs.GetType().GetField("stopped", Hidden).SetValue(thumbs, True)
                            Threading.Monitor.Exit(key)
                            Continue For
                        End If
                        If f IsNot Filling Then
                            Filling = f
                            FillingName = Files.Dequeue()
                            Waited = 0
                            AddHandler f.VisibleChanged, AddressOf Filled
                        ElseIf Waited < 20 OrElse Application.OpenForms.Cast(Of Form).Any(Function(m) m.Visible AndAlso m.GetType().Name = "MessageBoxForm") Then
                            ' Still open a second after its button was pressed, with no question pending: pressed again,
                            ' as Mono now and then lets a press made while the dialog is still filling pass unheeded.
                            Waited += 1
                            Threading.Monitor.Exit(key)
                            Continue For
                        End If
                        Waited = 0
                        CType(GetType(FileDialog).GetField("fileNameComboBox", Hidden).GetValue(owner), ComboBox).Text = FillingName
                        ' Pressed after this tick, so that a question it raises (overwrite?) is answered by the next ones.
                        Dim button = CType(GetType(FileDialog).GetField("openSaveButton", Hidden).GetValue(owner), Button)
                        f.BeginInvoke(New Action(Sub()
                                                     Try
                                                         button.PerformClick()
                                                     Finally
                                                         Threading.Monitor.Exit(key)
                                                     End Try
                                                 End Sub))
                    ElseIf OnOther IsNot Nothing Then
                        OnOther(f)
                    End If
                Case Else
                    If f.Modal AndAlso OnOther IsNot Nothing Then OnOther(f)
            End Select
        Next
    End Sub

    Private Sub Filled(sender As Object, e As EventArgs)
        If Filling.Visible Then Return
        RemoveHandler Filling.VisibleChanged, AddressOf Filled
        Filling = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Stop()
        Clock.Dispose()
    End Sub
End Class
