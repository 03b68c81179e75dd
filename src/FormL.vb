''' <summary>
''' Shows a license window whose text box is filled from a license text file when the form loads.
''' </summary>
Public Class FormL
    Inherits System.Windows.Forms.Form
    Dim reader As System.IO.StreamReader

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub FormL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Found through the current working directory, not the program's own folder.
        reader = New System.IO.StreamReader("BranoBex-EULA.txt")

        LicenseTextBox.Text = reader.ReadToEnd()

        reader.Close()

    End Sub
End Class
