' One test for each job of the editor (shared/JOBS.md), driven through its window.
Imports System.Xml
Imports PlayerEditor

Module JobTests
    Public Sub Job01_FirstRunAsksForPathsAndSavesThem()
        Answer(Click("Yes"), PickFolder(Game), PickFile(ExeDir & "impbig.exe"), PickFile(Game & "sample.ros"))
        Dim editor As frmMain = Open()
        Check(editor.Visible, "the main window is open")
        Dim doc As New XmlDocument
        doc.Load(ExeDir & "bats.xml")
        Check(doc.SelectSingleNode("/PlayerEditor/Settings/C07Path").InnerText.StartsWith(Game), "C07Path saved")
        Same(ExeDir & "impbig.exe", doc.SelectSingleNode("/PlayerEditor/Settings/ImpBigPath").InnerText, "ImpBigPath saved")
        Same(4, editor.lstbatfsh.Items.Count, "bats listed")
        Same(111, editor.lstfaceid.Items.Count, "faces listed")
    End Sub

    Public Sub Job02_OpenPS2Roster()
        Dim editor As frmMain = Start("sample.cdf")
        Same(1200, editor.lstmasterlist.Items.Count, "players")
        Same(40, editor.cboPlayer.Items.Count, "players with a nationality")
        Same("Abel A", TrimPlayerName(editor.cboPlayer.Items(0)), "first player")
        Same(63, editor.cboteams.Items.Count, "teams")
        Same("sample.cdf", editor.tssopenfile.Text, "status bar")
    End Sub
End Module
