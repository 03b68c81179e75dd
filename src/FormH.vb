''' <summary>
''' Shows a help window whose text box, when the form loads, is filled with the whole text of a user
''' guide file.
''' </summary>
Public Class FormH
    Inherits System.Windows.Forms.Form
    Dim xstr As String
    Dim reader As System.IO.StreamReader

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub FormH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The relative file name resolves against the current working directory, so the file must
        ' sit there when the form opens.
        reader = New System.IO.StreamReader("WW-user_guide.txt")

        HelpBox.Text = reader.ReadToEnd()

        reader.Close()

    End Sub


    Private Sub HelpBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpBox.TextChanged

    End Sub
End Class
