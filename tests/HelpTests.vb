Imports System.IO
Imports System.Reflection
Imports CoreClasses
Imports Xunit

' The Help menu's Register/Support and the translation script dump, on a frmStudy made behind the licence gate.
Public Class HelpTests
    Private Const Members As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    Private Shared Function Member(ByVal owner As Object, ByVal name As String) As Object
        Return owner.GetType().GetProperty(name, Members).GetValue(owner)
    End Function

    ' Runs action while a timer hands every open form of the given type to onOpen.
    Private Shared Sub WhileShown(ByVal typeName As String, ByVal onOpen As Action(Of Form), ByVal action As Action)
        Using closer As New Timer With {.Interval = 200}
            AddHandler closer.Tick, Sub()
                                        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                            If open.GetType().FullName = typeName Then onOpen(open)
                                        Next
                                    End Sub
            closer.Start()
            action()
        End Using
    End Sub

    <Fact>
    Public Sub RegisterShowsTheTrialNoticeThroughTheActivationObject()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(folder)
        Using study = CType(Activator.CreateInstance(Type.GetType("CyneTia.frmStudy, CyneTia", True)), Form)
            Dim gate As New Activation("APP", 1, 2, "CyneTia", Nothing, "http://127.0.0.1:" & CoreClassesTests.FreePort() & "/", folder, "CYNETIA-ACTIVATION", Nothing, False, False)
            study.GetType().GetField("ActivationSystem", Members).SetValue(study, gate)
            ' A trial user's key file as the gate holds it in memory; nothing is written.
            CoreClasses.Global.KeyFile = New KeyFileType With {.istrial = True, .trialStartdate = Today}
            Dim notices As New List(Of String)
            For Each item As String In {"mnuRegister", "SupportCyneTiaToolStripMenuItem"}
                WhileShown("CoreClasses.TrialNoticeForm", Sub(f)
                                                               notices.Add(CType(f, TrialNoticeForm).lblTimeLeft.Text)
                                                               CType(f, TrialNoticeForm).btnContinue.PerformClick()
                                                           End Sub, Sub() CType(Member(study, item), ToolStripMenuItem).PerformClick())
            Next
            CoreClasses.Global.KeyFile = Nothing
            Assert.Equal(2, notices.Count)
            Assert.StartsWith("Time left: 29", notices(0))
            Assert.Empty(Directory.GetFiles(folder))
        End Using
        Directory.Delete(folder)
    End Sub

    <Fact>
    Public Sub TranslationDumpListsEachFormsControlTexts()
        ' No set left by another test: the forms the dump opens and disposes start empty.
        Type.GetType("CyneTia.Module1, CyneTia", True).GetField("questionCount").SetValue(Nothing, CShort(0))
        Using study = CType(Activator.CreateInstance(Type.GetType("CyneTia.frmStudy, CyneTia", True)), Form)
            Dim boxes As New List(Of String)
            WhileShown("CyneTia.frmCorrect", Sub(f)
                                                 boxes.Add(f.Controls.Find("lblQuestion", True)(0).Text)
                                                 f.Close()
                                             End Sub, Sub() study.GetType().GetMethod("btnGetAllLanguagesScript_Click", Members).Invoke(study, {study, EventArgs.Empty}))
            Assert.Equal(2, boxes.Count)
            Assert.StartsWith("Forms: ", boxes(0))
            ' Each heading stands on its own line.
            Assert.StartsWith("Enu\English" & vbCrLf, boxes(1))
            Assert.Contains(vbCrLf & "Copy in SpreadSheet" & vbCrLf & "frm", boxes(1))
            Assert.Contains("frmAbout" & vbTab & "btnClose" & vbTab & "OK" & vbCrLf, boxes(1))
            ' The main window is not among the forms the dump opened and disposed.
            Assert.False(study.IsDisposed)
            Assert.Equal("Study", CType(study.Controls("TabControl1"), TabControl).TabPages("TabPage1").Text)
        End Using
    End Sub
End Class
