''' <summary>
''' Ribbon-style form whose OK button closes the form and then disposes it; its Load handler does
''' nothing.
''' </summary>
Public Class frmDemoInformation
    Inherits DevComponents.DotNetBar.Office2007RibbonForm


    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        Me.Close()
        Me.Dispose()
    End Sub


    Private Sub frmDemoInformation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
