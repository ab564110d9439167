Imports Xunit
Imports pzRibbon

Public Class RibbonTests
    ' A left press and release sent through the control's own message handling, as a mouse click would.
    Private Shared Sub ClickOn(c As Control)
        For Each msg In {&H201, &H202}
            Dim m = Message.Create(c.Handle, msg, CType(1, IntPtr), CType(&H50005, IntPtr))
            c.WindowTarget.OnMessage(m)
        Next
    End Sub

    <Fact>
    Public Sub ClickingATabSelectsItsPage()
        Using form As New Form()
            Dim tabs As New jcTabControl()
            Dim home As New jcTabPage() With {.Text = "Home"}, study As New jcTabPage() With {.Text = "Study"}
            form.Controls.Add(tabs)
            tabs.Controls.AddRange({home, study})
            Dim raised As jcTabPage = Nothing, raisedIndex = -1
            AddHandler tabs.SelectedTabChanged, Sub(tab, index)
                                                    raised = tab
                                                    raisedIndex = index
                                                End Sub
            form.Show()
            Assert.Same(home, tabs.SelectedTab)
            ClickOn(tabs.buttonPanel.Controls(1))
            Assert.Same(study, tabs.SelectedTab)
            Assert.Same(study, raised)
            Assert.Equal(1, raisedIndex)
            Assert.Equal(0, tabs.Controls.GetChildIndex(study))
        End Using
    End Sub

    <Fact>
    Public Sub RibbonButtonRaisesClick()
        Using form As New Form()
            Dim group As New jcRibbonGroupBox() With {.Text = "File"}
            Dim button As New jcRibbonButton() With {.Text = "Open"}
            Dim clicks = 0
            AddHandler button.Click, Sub() clicks += 1
            group.Controls.Add(button)
            form.Controls.Add(group)
            form.Show()
            ClickOn(button)
            Assert.Equal(1, clicks)
        End Using
    End Sub
End Class
