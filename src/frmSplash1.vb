' A splash form whose write-only properties copy caller-supplied text and a visibility flag
' straight into its labels. The showing code sets license, version and delay text through these
' properties before displaying the form.
Imports DevComponents.DotNetBar
Imports System.ComponentModel
Imports Licensing

''' <summary>
''' Names ActivationLicenseProvider as the provider that .NET component licensing consults for this
''' class.
''' </summary>
<LicenseProvider(GetType(ActivationLicenseProvider))> _
Public Class frmSplash1
    Dim mysecretlicencingstuff As Boolean = False
    Dim fadeDirection As String
    Dim LicenseExpiredString As String
    Public ReadOnly Property BUYNOW() As Boolean
        Get

            ' Returns True in every case, whatever the license state.
            Return True
        End Get
    End Property


    Public WriteOnly Property prop_LicenseText() As String
        Set(ByVal value As String)
            lbl_LicenceExpiredText.Text = value
        End Set
    End Property

    Public WriteOnly Property prop_EvalLicenseText() As String
        Set(ByVal value As String)
            lbl_LicenseDescription.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Shows or hides the description label separately from setting its text.
    ''' </summary>
    Public WriteOnly Property prop_EvalLicenseTextVisible() As Boolean
        Set(ByVal value As Boolean)
            lbl_LicenseDescription.Visible = value
        End Set
    End Property

    Public WriteOnly Property prop_VersionString() As String
        Set(ByVal value As String)
            lbl_version.Text = value
        End Set
    End Property
    ''' <summary>
    ''' The delay arrives as a string and is displayed unchanged, with no numeric parsing.
    ''' </summary>
    Public WriteOnly Property prop_demoDelay() As String
        Set(ByVal value As String)
            lbl_pause.Text = value
        End Set
    End Property
    Private Sub btn_BuyNow_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub frmSplash1_FormClosing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FormClosing
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
        End If
    End Sub
End Class
