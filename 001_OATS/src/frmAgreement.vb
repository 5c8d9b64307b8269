' Shows an agreement screen. Accepting loads pending broadcast messages into the message form, and
' declining ends the application. On accept, the code sets the shared agreement flag, hides this
' form, fetches messages in the chosen language, records this form's text and shows the message
' form. Declining, or disposing this form, calls Application.Exit.
Option Strict Off
Option Explicit On

Imports System.Text

Public Class frmAgreement
	Inherits System.Windows.Forms.Form
	Private Delegate Sub _lPollMsg()
	Dim AllowClose As Boolean

	Private Sub lPollMsg()
		Dim innerBcMsg As clsBCMsg
		Dim currentCnt As Integer
		Dim lenBcMsg As Integer
		Dim temp As String
		Dim tmpMsg() As String
		Dim ctr As Integer
		Dim j As Integer
		'Declare a variable to hold the list of messages
		Dim tmp As New StringBuilder
		Try
			currentCnt = BCMsg.Count
			' Language choice 1 maps to code "C", 2 to "G", and any other value to "E". The count
			' of messages already stored is passed with it.
			Select Case languageChosen
				Case 1
					temp = rmOATS.GetMessage(currentCnt, "C")
				Case 2
					temp = rmOATS.GetMessage(currentCnt, "G")
				Case Else
					temp = rmOATS.GetMessage(currentCnt, "E")
			End Select
			If Len(temp) > 0 Then
				' The reply alternates message and time fields separated by "~:~". For example,
				' "a~:~t1~:~b~:~t2" gives UBound 3, so ctr runs from 0 to 1 and two entries are
				' added.
				tmpMsg = Split(temp, "~:~")
				lenBcMsg = UBound(tmpMsg)
				For ctr = 0 To (lenBcMsg - 1) / 2
					innerBcMsg = New clsBCMsg
					innerBcMsg.bcMsg = tmpMsg(2 * ctr)
					innerBcMsg.bcTime = tmpMsg(2 * ctr + 1)
					BCMsg.Add(innerBcMsg)
					innerBcMsg = Nothing
				Next ctr
				With fMsg.txtMsg
					' Only the entries just added are shown, newest first. Each is prefixed with
					' its time in brackets, and its LF line breaks are turned into CRLF.
					For ctr = BCMsg.Count - 1 To currentCnt Step -1
						tmpMsg = Split(BCMsg.Item(ctr).bcMsg, vbLf)
						lenBcMsg = UBound(tmpMsg)
						tmp.Append("[" & BCMsg.Item(ctr).bcTime & "]: ")
						For j = 0 To lenBcMsg
							tmp.Append(tmpMsg(j) & vbCrLf)
						Next
					Next
					.Text = tmp.ToString
					modGlobal.tmpMsg = .Text
				End With
			End If
		Catch ex As Exception
			writeErrorLog("frmAgreement", "lPollMsg", ex, "", "", False)
		End Try
	End Sub

	Private Sub cmdAgree_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAgree.Click
		userAgree = True
		Me.Hide()
		Call lPollMsg()
		' Reads this form's own text box, not the message form's.
		AgreeMsg = txtMsg.Text
		fMsg.Show()

	End Sub

    Private Sub frmAgreement_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        AllowClose = False
        Call initComponentsLanguage()

    End Sub

    Private Sub initComponentsLanguage()

        Me.Text = LangStr(140)
        cmdAgree.Text = LangStr(141)
        cmdDAgree.Text = LangStr(142)

    End Sub

	Private Sub frmAgreement_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Application.Exit()

	End Sub

	Private Sub cmdDAgree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDAgree.Click

        Application.Exit()

    End Sub
End Class
