' Runs a timed study mode that is switched on and off by matching password entries. When active, a
' timer counts ticks and, after the number chosen in the combo box, calls askAQuestion with the
' timer stopped. Closing the form while the mode is active tries to switch it off and cancels the
' close if that fails.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D

Friend Class frmYourGame
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Holds the timer ticks per question as set from cboTime. Unmatched text falls back to 1.
	''' </summary>
	Dim ticksBetweenQuestions As Short
	Dim intCounter As Short
	
	Dim intWaitSeconds As Integer
	
	Dim blnStudyActivated As Boolean = False
	
	
	Private Sub btnStudy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStudy.Click

        If blnStudyActivated = False Then

            ' Activation needs both boxes to match. On a mismatch, a message is shown and no state
            ' changes.
            If txtPassword.Text = txtConfirm.Text Then

                MsgBox(c.ar(-1384881267))
                tmrStudyPopup.Enabled = True
                txtPassword.Text = String.Empty
                txtConfirm.Visible = False
                lblConfirm.Visible = False

                ' For example, the third listed option yields 3, so a question is asked on every
                ' third tick.
                Select Case cboTime.Text

                    Case c.ar(-1384880763)
                        ticksBetweenQuestions = 1
                    Case c.ar(-1384880744)
                        ticksBetweenQuestions = 2
                    Case c.ar(-1384880722)
                        ticksBetweenQuestions = 3
                    Case c.ar(-1384880700)
                        ticksBetweenQuestions = 5
                    Case c.ar(-1384880678)
                        ticksBetweenQuestions = 10
                    Case Else
                        ticksBetweenQuestions = 1

                End Select

                btnStudy.Text = c.ar(-1384881247)

                blnStudyActivated = True

            Else

                MsgBox(c.ar(-1384881228))
                Exit Sub

            End If

        Else

            ' Only txtPassword was cleared on activation, so the hidden confirm box still holds
            ' the earlier text and the same password must be typed again to stop.
            If txtPassword.Text = txtConfirm.Text Then

                tmrStudyPopup.Enabled = False
                txtPassword.Enabled = True
                txtConfirm.Visible = True
                lblConfirm.Visible = True
                btnStudy.Text = c.ar(-1384880824)
                blnStudyActivated = False

            Else

                MsgBox(c.ar(-1384881228))
                Exit Sub

            End If

        End If

    End Sub
	
	Private Sub tmrStudyPopup_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStudyPopup.Tick
	
		intCounter = intCounter + 1
		
		If intCounter >= ticksBetweenQuestions Then
			
			intCounter = 0
			' Stopping the timer keeps ticks from piling up while a question is open. Because
			' intCounter is already zero, counting restarts cleanly.
			tmrStudyPopup.Stop()
            setPopupState(True)
			
			askAQuestion()
            setPopupState(False)
			
			tmrStudyPopup.Start()
			
		End If
		
	End Sub
	
	
	Private Sub frmYourGame_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		
		' Reuses the click handler, so the password check applies. If it fails, the flag stays
		' True and the close is cancelled.
		If blnStudyActivated = True Then
			btnStudy_Click(btnStudy, New System.EventArgs())
		End If
		
		If blnStudyActivated = True Then
			e.Cancel = True
		End If
		
	End Sub
	
	Private Sub frmYourGame_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		translateLanguage(Me, ToolTip1)
	End Sub
	
	Private Sub frmYourGame_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        ' Rebuilt on every paint to match the current size: light grey at the bottom, white at the
        ' top.
        Dim backbrush As New LinearGradientBrush(New Point(Me.Width, Me.Height), New Point(Me.Width, 0), Color.FromArgb(232, 232, 232), Color.FromArgb(255, 255, 255))

        With e.Graphics
            .FillRectangle(backbrush, New Rectangle(Point.Empty, Me.Size))
            backbrush.Dispose()
        End With

    End Sub

	Private Sub setPopupState(ByVal blnPopupActive As Boolean)
		If blnPopupActive Then
		End If
	End Sub

End Class
