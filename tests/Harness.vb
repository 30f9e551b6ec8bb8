' The test runner: runs every Public Sub of JobTests and RuleTests (or those whose name holds the
' first argument) against the editor's frmMain default instance, on a fresh copy of the stand-in
' game folder, answering the editor's dialogs from a timer as a user would.
Imports System.Reflection
Imports System.Xml
Imports PlayerEditor

Module Harness
    Public ExeDir As String = AppDomain.CurrentDomain.BaseDirectory
    Public Work As String = Path.Combine(Path.GetTempPath(), "playereditor-tests")
    ' The current test's copy of the game folder, ending with "/".
    Public Game As String
    ' Every message box text the editor showed during the current test.
    Public Said As New List(Of String)
    Dim answers As New Queue(Of Action(Of Form))
    Dim problems As New List(Of String)
    Dim batsXml As String
    Dim lastAnswered As Form
    Dim lastTime As Date
    Dim WithEvents ticker As New Timer With {.Interval = 50}

    <STAThread()>
    Function Main(ByVal args() As String) As Integer
        batsXml = File.ReadAllText(Path.Combine(ExeDir, "..", "..", "..", "..", "src", "bats.xml"))
        If args.Length = 2 AndAlso args(0) = "--one" Then Return RunChild(args(1))
        If Directory.Exists(Work) Then Directory.Delete(Work, True)
        Process.Start(ExeDir & "samples.exe", """" & Work & "/pristine""").WaitForExit()
        Dim passed, failed As Integer
        For Each m As MethodInfo In Tests()
            If args.Length > 0 AndAlso Not m.Name.Contains(args(0)) Then Continue For
            ' Each test runs in a process of its own. Mono's libgdiplus now and then aborts
            ' or hangs the runtime itself; such a run, with no result, is tried once more.
            Dim code As Integer = RunInProcess(m.Name)
            If code > 1 Then
                Console.WriteLine("RETRY " & m.Name & ": the runtime ended without a result (" & code & ")")
                code = RunInProcess(m.Name)
            End If
            If code = 0 Then
                passed += 1
            Else
                failed += 1
                If code > 1 Then Console.WriteLine("FAIL " & m.Name & ": no result (" & code & ")")
            End If
        Next
        File.WriteAllText(ExeDir & "bats.xml", batsXml)
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0, 0, 1)
    End Function

    Function Tests() As IEnumerable(Of MethodInfo)
        Return GetType(JobTests).GetMethods(BindingFlags.Public Or BindingFlags.Static Or BindingFlags.DeclaredOnly).Concat(
            GetType(RuleTests).GetMethods(BindingFlags.Public Or BindingFlags.Static Or BindingFlags.DeclaredOnly))
    End Function

    ' Runs one test in a new process; a test that does not end in 3 minutes is stopped.
    Function RunInProcess(ByVal name As String) As Integer
        Dim p As Process = Process.Start(Assembly.GetEntryAssembly().Location, "--one " & name)
        If p.WaitForExit(180000) Then Return p.ExitCode
        p.Kill()
        Return 124
    End Function

    Function RunChild(ByVal name As String) As Integer
        ticker.Start()
        Dim failure As String = RunOne(Tests().First(Function(m) m.Name = name))
        If failure Is Nothing Then
            Console.WriteLine("PASS " & name)
            Return 0
        End If
        Console.WriteLine("FAIL " & name & ": " & failure)
        Return 1
    End Function

    Function RunOne(ByVal m As MethodInfo) As String
        Said.Clear()
        answers.Clear()
        problems.Clear()
        Game = Path.Combine(Work, "game") & "/"
        If Directory.Exists(Game) Then Directory.Delete(Game, True)
        Copy(Path.Combine(Work, "pristine"), Game)
        File.WriteAllText(ExeDir & "bats.xml", batsXml)
        Try
            m.Invoke(Nothing, Nothing)
            If answers.Count > 0 Then problems.Add(answers.Count & " dialog answer(s) not used")
        Catch ex As TargetInvocationException
            problems.Insert(0, ex.InnerException.Message & ex.InnerException.StackTrace.Split(ControlChars.Lf)(0))
        Finally
            CloseEditor()
        End Try
        If problems.Count = 0 Then Return Nothing
        Return String.Join("; ", problems)
    End Function

    Sub Copy(ByVal from As String, ByVal dest As String)
        Directory.CreateDirectory(dest)
        For Each f As String In Directory.GetFiles(from)
            File.Copy(f, Path.Combine(dest, Path.GetFileName(f)))
        Next
        For Each d As String In Directory.GetDirectories(from)
            Copy(d, Path.Combine(dest, Path.GetFileName(d)))
        Next
    End Sub

    ' Writes the settings that a first run leaves in bats.xml next to the exe.
    Sub Configure(ByVal c07 As String, ByVal preview As Boolean, Optional ByVal overs As Boolean = True)
        Dim doc As New XmlDocument
        doc.Load(ExeDir & "bats.xml")
        doc.SelectSingleNode("/PlayerEditor/Settings/C07Path").InnerText = c07
        doc.SelectSingleNode("/PlayerEditor/Settings/ImpBigPath").InnerText = ExeDir & "impbig.exe"
        doc.SelectSingleNode("/PlayerEditor/Settings/Preview").InnerText = preview.ToString
        doc.SelectSingleNode("/PlayerEditor/Settings/Overs").InnerText = overs.ToString
        doc.Save(ExeDir & "bats.xml")
    End Sub

    ' A setting as bats.xml next to the exe holds it now.
    Function Setting(ByVal name As String) As String
        Dim doc As New XmlDocument
        doc.Load(ExeDir & "bats.xml")
        Return doc.SelectSingleNode("/PlayerEditor/Settings/" & name).InnerText
    End Function

    ' The letters a picture file starts with after its first byte: "PNG" for a PNG.
    Function PictureKind(ByVal file As String) As String
        Return Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(file), 1, 3)
    End Function

    ' Starts the editor already set up for the game copy, answering its roster dialog.
    Function Start(Optional ByVal roster As String = "sample.ros", Optional ByVal preview As Boolean = False, Optional ByVal overs As Boolean = True) As frmMain
        ' The first run saves the chosen folder with a backslash after it.
        Configure(Game.TrimEnd("/"c) & "\", preview, overs)
        Answer(PickFile(Game & roster, If(roster.EndsWith(".cdf"), 2, 1)))
        Return Open()
    End Function

    ' Shows the frmMain default instance, as the program's start does.
    Function Open() As frmMain
        Dim editor As frmMain = Global.PlayerEditor.My.MyProject.Forms.frmMain
        editor.Show()
        Pump()
        Return editor
    End Function

    Sub CloseEditor()
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            f.Close()
        Next
        Global.PlayerEditor.My.MyProject.Forms.frmSettings = Nothing
        Global.PlayerEditor.My.MyProject.Forms.frmMain = Nothing
        Pump()
    End Sub

    ' Closes the editor and opens the same roster again.
    Function Reopen(Optional ByVal roster As String = "sample.ros") As frmMain
        CloseEditor()
        Answer(PickFile(Game & roster, If(roster.EndsWith(".cdf"), 2, 1)))
        Return Open()
    End Function

    Sub Pump(Optional ByVal ms As Integer = 100)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < until
    End Sub

    ' Queues the answers to the next dialogs, in the order they will be shown.
    Sub Answer(ByVal ParamArray actions() As Action(Of Form))
        For Each a As Action(Of Form) In actions
            answers.Enqueue(a)
        Next
    End Sub

    Function Click(ByVal button As String) As Action(Of Form)
        Return Sub(f) ButtonOf(f, button).PerformClick()
    End Function

    Function PickFile(ByVal file As String, Optional ByVal filterIndex As Integer = 1) As Action(Of Form)
        Return Sub(f)
                   Dim dialog As Object = Hidden(f, "owner")
                   CType(Hidden(dialog, "fileTypeComboBox", GetType(FileDialog)), ComboBox).SelectedIndex = filterIndex - 1
                   CType(Hidden(dialog, "fileNameComboBox", GetType(FileDialog)), ComboBox).Text = file
                   CType(Hidden(dialog, "openSaveButton", GetType(FileDialog)), Button).PerformClick()
               End Sub
    End Function

    Function PickFolder(ByVal folder As String) As Action(Of Form)
        Return Sub(f)
                   CType(Hidden(f, "owner"), FolderBrowserDialog).SelectedPath = folder
                   ButtonOf(f, "OK").PerformClick()
               End Sub
    End Function

    Function ButtonOf(ByVal f As Form, ByVal text As String) As Button
        For Each c As Control In f.Controls
            If TypeOf c Is Button AndAlso c.Text = text Then Return CType(c, Button)
        Next
        Throw New Exception("no button " & text & " on dialog " & f.Text)
    End Function

    ' Reads a field the form or dialog keeps private.
    Function Hidden(ByVal owner As Object, ByVal name As String, Optional ByVal type As Type = Nothing) As Object
        Return If(type, owner.GetType()).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).GetValue(owner)
    End Function

    ' Brings a tab to the front, as a click on it does, so its buttons can be pressed.
    Sub ShowTab(ByVal page As TabPage)
        CType(page.Parent, TabControl).SelectedTab = page
        Pump(50)
    End Sub

    ' Raises a key press on a control as the keyboard would.
    Sub Key(ByVal c As Control, ByVal k As Keys)
        Dim e As New KeyEventArgs(k)
        For Each name As String In New String() {"OnKeyDown", "OnKeyUp"}
            GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {e})
        Next
    End Sub

    Private Sub ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        For Each f As Form In Application.OpenForms
            If Not f.Visible OrElse Not f.Modal OrElse TypeOf f Is frmMain OrElse TypeOf f Is frmSettings Then Continue For
            If f Is lastAnswered AndAlso Now < lastTime.AddMilliseconds(500) Then Continue For
            lastAnswered = f
            lastTime = Now
            Dim text As String = f.Text
            If f.GetType().Name = "MessageBoxForm" Then
                text = CStr(Hidden(f, "msgbox_text"))
                Said.Add(text)
            End If
            ' The answer runs after this tick, so a dialog that it opens gets answered too.
            Dim dialog As Form = f
            f.BeginInvoke(Sub()
                              Try
                                  If answers.Count = 0 Then Throw New Exception("unexpected dialog")
                                  answers.Dequeue()(dialog)
                              Catch ex As Exception
                                  problems.Add(ex.Message & ": " & text)
                                  dialog.DialogResult = DialogResult.Cancel
                              End Try
                          End Sub)
            Exit For
        Next
    End Sub

    ' Bytes of the PC sample roster as the file holds them now, while the editor has it open.
    Function Roster(ByVal offset As Integer, ByVal count As Integer) As Byte()
        Dim b(count - 1) As Byte
        Using fs As New FileStream(Game & "sample.ros", FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            fs.Seek(offset, SeekOrigin.Begin)
            fs.Read(b, 0, count)
        End Using
        Return b
    End Function

    ' The 360 bytes of a player record.
    Function Record(ByVal index As Integer) As Byte()
        Return Roster(&H2DF04 + index * 360, 360)
    End Function

    ' The 20 player IDs of a team's squad as the roster file holds them now.
    Function Squad(ByVal team As Integer) As String
        Dim b() As Byte = Roster(&H1C + team * 2808, 40)
        Dim ids As New List(Of String)
        For i As Integer = 0 To 19
            ids.Add(BitConverter.ToInt16(b, i * 2).ToString)
        Next
        Return String.Join(",", ids)
    End Function

    Sub Check(ByVal ok As Boolean, ByVal what As String)
        If Not ok Then Throw New Exception(what)
    End Sub

    Sub Same(ByVal expected As Object, ByVal actual As Object, ByVal what As String)
        If CStr(expected) <> CStr(actual) Then Throw New Exception(what & ": expected " & CStr(expected) & ", got " & CStr(actual))
    End Sub
End Module
