''' <summary>
''' Help > Registration. Tells the user how to register; it holds no key and checks nothing.
''' </summary>
Public Class Regis
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal f As Single)
        MyBase.New()
        InitializeComponent()
        About.ScaleDialog(Me, f)
    End Sub

    Private Sub okButton(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
