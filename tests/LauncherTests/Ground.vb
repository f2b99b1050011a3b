'The ground each test stands on: a fresh stand-in game install, Mono's registry in a folder of the tests'
'own, settings.ini beside the program with its servers on this machine, Main as the program opens it, and
'the modal boxes (MsgBox, InputBox, folder dialog, Dialog1) answered by the test.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public MustInherit Class Ground
    Implements IDisposable

    Public Shared ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "launcher-tests") & "/"
    Public Shared ReadOnly Game As String = Root & "game/"
    'The program's folder, named here before General reads settings.ini
    Public Shared ReadOnly Bin As String = AppDomain.CurrentDomain.BaseDirectory
    'The stand-in servers of stubs/servers, and the folder they keep their files in
    Public Shared ReadOnly Served As String = Root & "servers/"
    Public Shared ReadOnly ServerSettings As String = File.ReadAllText(Bin & "servers.ini")
    'The user's own key, which keeps the ladder name
    Public Const UserKey As String = "HKEY_CURRENT_USER\SOFTWARE\Blizzard Entertainment\StarCraft II"
    Public Const Offline As String = "[Options]" & vbCrLf & "Internet=0" & vbCrLf

    'What the modal boxes said, in turn
    Protected ReadOnly Said As New List(Of String)
    Private ReadOnly Replies As New Queue(Of String)
    Private ReadOnly Answered As New HashSet(Of Form)
    Private WithEvents Answerer As New Timer With {.Interval = 50, .Enabled = True}

    Protected Sub New()
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Root & "registry")
        Directory.SetCurrentDirectory(Bin)
        If Directory.Exists(Game) Then Directory.Delete(Game, True)
        GameInstall.Lay(Game)
        Ladder = "Tester"
        Settings = ServerSettings & Offline
        If Directory.Exists("Cache") Then Directory.Delete("Cache", True)
        File.Delete("lazylaunch2.log")
        General.args = " --"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Main.IsDisposed Then Main.Close()
        Answerer.Dispose()
    End Sub

    Protected Property Ladder As String
        Get
            Return Microsoft.Win32.Registry.GetValue(UserKey, "Ladder", Nothing)
        End Get
        Set(ByVal value As String)
            Microsoft.Win32.Registry.SetValue(UserKey, "Ladder", If(value, ""))
        End Set
    End Property

    Protected WriteOnly Property Settings As String
        Set(ByVal value As String)
            File.WriteAllText(Bin & "settings.ini", value)
        End Set
    End Property

    'Opens Main as the program does: its default instance shown, Form1_Load run by its Load event
    Protected Function Open() As Main
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    'Answers the next modal boxes in turn: each reply names the button to press, after the text to type
    'or the list entry to choose where one goes before "|"
    Protected Sub Answer(ByVal ParamArray replies() As String)
        For Each reply As String In replies
            Me.Replies.Enqueue(reply)
        Next
    End Sub

    'Clicks a control as a user does: a button only when it can be clicked
    Protected Shared Sub Click(ByVal control As Control)
        If TypeOf control Is Button Then
            DirectCast(control, Button).PerformClick()
        Else
            Raise(control, "OnClick", EventArgs.Empty)
        End If
        Application.DoEvents()
    End Sub

    'Raises a control's event through its On... method, as the pointer does
    Protected Shared Sub Raise(ByVal control As Control, ByVal raiser As String, ByVal e As EventArgs)
        control.GetType().GetMethod(raiser, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {e})
    End Sub

    Private Sub Answerer_Tick() Handles Answerer.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not box.Modal OrElse Not box.Visible OrElse Answered.Contains(box) Then Continue For
            Answered.Add(box)
            AddHandler box.VisibleChanged, Sub() If Not box.Visible Then Answered.Remove(box)
            Dim text As Reflection.FieldInfo = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Said.Add(If(text IsNot Nothing, text.GetValue(box), String.Join(" ", Descendants(box).OfType(Of Label)().Select(Function(label) label.Text))))
            If Replies.Count = 0 Then
                box.Close()
                Continue For
            End If
            Dim reply() As String = Replies.Dequeue().Split("|"c)
            For Each field As Control In If(reply.Length > 1, Descendants(box), {})
                If TypeOf field Is TextBox OrElse TypeOf field Is ComboBox Then field.Text = reply(0)
                If TypeOf field Is ListBox Then DirectCast(field, ListBox).SelectedItem = reply(0)
            Next
            Click(Descendants(box).OfType(Of Button)().First(Function(button) button.Text = reply(reply.Length - 1)))
        Next
    End Sub

    'The lines a stand-in (the game launcher, the browser) logged in the program's folder, once it has run
    Protected Shared Function Logged(ByVal log As String) As String()
        For wait As Integer = 1 To 100
            If File.Exists(Bin & log) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return File.ReadAllLines(Bin & log)
    End Function

    Protected Shared Function Listed(ByVal list As ListControl) As IEnumerable(Of String)
        Dim items As IList = DirectCast(list, Object).Items
        Return items.Cast(Of String)().OrderBy(Function(name) name <> "Download map from Server").ThenBy(Function(name) name)
    End Function

    Private Shared Function Descendants(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(child) {child}.Concat(Descendants(child)))
    End Function
End Class
