''' <summary>
''' A message dialog whose text the caller pushes in through write-only properties: a title suffix
''' joined to a fixed prefix, a caption label, the main message label and a rich-text box of
''' guidance. Clicking the guidance box, its panel, the message table layout or the caption label
''' closes the form. Hover, leave and paint events on the guidance area keep reapplying left
''' alignment. The class is tied to a license provider through its attribute.
''' </summary>
<System.ComponentModel.LicenseProvider(GetType(Global.Licensing.ActivationLicenseProvider))> _
Public Class frmMsgBox
    Inherits DevComponents.DotNetBar.Office2007RibbonForm
    Private m_Type As String
    Private m_CaptionMessage As String
    Private m_MessageMessage As String
    Private m_MessageWhatToDoMessage As String
    Private m_cnt As Integer
    ''' <summary>
    ''' Prefix placed before every title set through a_DisplayTitleCaption.
    ''' </summary>
    Private Const m_defaultCaption As String = "IP Tools for Excel: "
    Public WriteOnly Property a_DisplayTitleCaption() As String
        Set(ByVal value As String)

            ' The title is the prefix followed by the value, so an empty value leaves only the
            ' prefix.
            Me.Text = m_defaultCaption & value

        End Set
    End Property
    Public WriteOnly Property a_DisplayMessageCaption() As String
        Set(ByVal value As String)
            lbl_MessageDisplayCaption.Text = value
        End Set
    End Property
    Public WriteOnly Property a_DisplayMessage() As String
        Set(ByVal value As String)
            lbl_MessageDisplay.Text = value
        End Set
    End Property
    Public WriteOnly Property a_WhatToDoMessage() As String
        Set(ByVal value As String)
            ' Replaces any earlier guidance text rather than appending to it.
            rtxt_whatToDo.Text = value
        End Set
    End Property
    Public Function Init() As Boolean
        Return True
    End Function

    Private Sub FrmMsgBox_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub
    Public Sub doColor()
        ' Sets a fixed light-gray background (RGB 223, 223, 223) only when a caller invokes it.
        Me.BackColor = System.Drawing.Color.FromArgb(223, 223, 223)
    End Sub
    Private Sub AdvRibbonForm1_FormClosing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

    End Sub
    ''' <summary>
    ''' A click on any of these controls dismisses the dialog, so no button is needed to close it.
    ''' </summary>
    Private Sub DoMouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
       rtxt_Panel_WhatToDo.Click, rtxt_whatToDo.Click, TableLayoutPanel_Tab_Message.Click, lbl_MessageDisplayCaption.Click
        ' SelectionAlignment applies only to the current selection or caret paragraph, which is
        ' why it is set again in several handlers rather than once.
        rtxt_whatToDo.SelectionAlignment = HorizontalAlignment.Left
        Me.Close()
    End Sub

    Private Sub rtxt_whatToDo_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        rtxt_whatToDo.MouseHover, rtxt_Panel_WhatToDo.MouseHover
        rtxt_whatToDo.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub rtxt_whatToDo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        rtxt_whatToDo.MouseLeave, rtxt_Panel_WhatToDo.MouseLeave

        rtxt_whatToDo.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub Panel_What_To_Do(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
       rtxt_Panel_WhatToDo.Paint
        ' Runs on every repaint of the panel, reapplying left alignment each time.
        rtxt_whatToDo.SelectionAlignment = HorizontalAlignment.Left
    End Sub

End Class
