Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmSplash
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On load, fills the splash labels from the assembly metadata; the version label shows only
    ''' the major, minor and build parts, so the revision number is left out.
    ''' </summary>
    Private Sub frmSplash_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '2016/06/26 Change Start
        lblVersion.Text = "Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
        '2016/06/26 Change End
        lblProductName.Text = My.Application.Info.Title
        lblCopyright.Text = "著作権：" & My.Application.Info.Copyright
        lblCompanyProduct.Text = My.Application.Info.CompanyName
    End Sub
End Class
