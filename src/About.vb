''' <summary>
''' Help > About. Shows the name, version, copyright, mail address and home page that Form1 hands
''' on. The mail address and the home page are links.
''' </summary>
Public Class About
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal version As String, ByVal copyright As String, ByVal mail As String, ByVal hp As String, ByVal f As Single)
        MyBase.New()
        InitializeComponent()
        Label2.Text = "Version " + version
        Label3.Text = copyright
        LinkLabel1.Text = mail
        LinkLabel2.Text = hp
        ScaleDialog(Me, f)
    End Sub

    ''' <summary>
    ''' Scales a dialog and the font of each of its controls by the zoom factor of the View menu,
    ''' as Form1.mainScale and ScaleUI do for the main window.
    ''' </summary>
    Friend Shared Sub ScaleDialog(ByVal frm As Form, ByVal f As Single)
        frm.Scale(New SizeF(f, f))
        For Each ctl As Control In frm.Controls
            ctl.Font = New Font(ctl.Font.Name, f * ctl.Font.Size, ctl.Font.Style)
        Next
    End Sub

    Private Sub linkClicked(ByVal sender As System.Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked, LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start(sender.Text)
    End Sub

    Private Sub okButton(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
