Imports System.Reflection

''' <summary>
''' Opens Form1 as the program does, in a chosen working directory, answers each message box it
''' shows and records it as "caption: text".
''' </summary>
Public Class Harness
    Implements IDisposable
    Public Form As Form1
    Public Boxes As New List(Of String)
    Private WithEvents Closer As New Timer With {.Interval = 50}
    Private ReadOnly home As String = Environment.CurrentDirectory

    Public Sub New(Optional dir As String = Nothing)
        Environment.CurrentDirectory = If(dir, AppDomain.CurrentDomain.BaseDirectory)
        Closer.Start()
        Form = New Form1
        Form.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>A new empty folder, for a start without the program's files.</summary>
    Public Shared Function EmptyDir() As String
        Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
    End Function

    Private Sub Closer_Tick(sender As Object, e As EventArgs) Handles Closer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            Dim msg As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If msg IsNot Nothing Then
                Boxes.Add(f.Text & ": " & CStr(msg.GetValue(f)))
                f.Close()
            End If
        Next
    End Sub

    Public Function Ctl(Of T As Control)(name As String) As T
        Return CType(Form.Controls(name), T)
    End Function

    Public Function Items(name As String) As String()
        Return Ctl(Of ListBox)(name).Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray()
    End Function

    ''' <summary>Clicks a control as the mouse does.</summary>
    Public Sub Click(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Clicks the menu item reached through the given texts, e.g. "Help", "License".</summary>
    Public Sub Menu(ParamArray path() As String)
        Dim items As Menu.MenuItemCollection = Form.Menu.MenuItems
        Dim item As MenuItem = Nothing
        For Each text As String In path
            item = items.Cast(Of MenuItem).First(Function(m) m.Text = text)
            items = item.MenuItems
        Next
        item.PerformClick()
    End Sub

    Public Sub [Select](list As String, index As Integer)
        Ctl(Of ListBox)(list).SelectedIndex = index
    End Sub

    ''' <summary>Types text into the search box and clicks SEARCH; returns the result label.</summary>
    Public Function Search(text As String) As String
        Ctl(Of TextBox)("SrchBox1").Text = ""
        Ctl(Of TextBox)("SrchBox1").Text = text
        Return SearchAgain()
    End Function

    Public Function SearchAgain() As String
        Ctl(Of Button)("SrchBtn").PerformClick()
        Return Ctl(Of Label)("ResltLab").Text
    End Function

    Public Sub [Option](index As Integer, checked As Boolean)
        Ctl(Of CheckedListBox)("SrchParmBox").SetItemChecked(index, checked)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Closer.Stop()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
        Environment.CurrentDirectory = home
    End Sub
End Class
