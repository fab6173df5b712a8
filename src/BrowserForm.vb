' A movie browser form keeps a list of file paths, filled by dropping files on it or, at startup,
' from a text file named as the only command-line argument. Selecting an entry shows two images
' whose paths are that entry plus the suffix chosen in each combo box, and puts the path in the
' status bar and title. The webpage box opens the entry on click and its folder on double click,
' and clicking the poster box swaps the webpage box between its two images.
Imports System.IO

Public Class BrowserForm
    Private Sub filelistbox_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles filelistbox.DragDrop

        ' A drop replaces the whole list rather than adding to it.
        filelistbox.Items.Clear()

        Dim s() As String = e.Data.GetData(DataFormats.FileDrop, False)

        For i As Integer = 0 To s.Length - 1
            filelistbox.Items.Add(s(i))
        Next
    End Sub

    Private Sub filelistbox_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles filelistbox.DragEnter
        ' Only file drops are accepted; other data gets None, so DragDrop is not raised for it.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub filelistbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filelistbox.SelectedIndexChanged, filelistbox.Click

        ' Image paths are the full movie path plus the combo text, e.g. "C:\m\a.avi" +
        ' "-poster.jpg" gives "C:\m\a.avi-poster.jpg". A mouse click raises both events; a box
        ' is set only when its path changes, as setting it again during a load throws under Mono.
        If webpagebox.ImageLocation <> filelistbox.SelectedItem + webpagecombo.Text Then webpagebox.ImageLocation = filelistbox.SelectedItem + webpagecombo.Text
        If posterbox.ImageLocation <> filelistbox.SelectedItem + postercombo.Text Then posterbox.ImageLocation = filelistbox.SelectedItem + postercombo.Text

        status1.Text = filelistbox.SelectedItem
        Me.Text = filelistbox.SelectedItem

    End Sub

    Private Sub BrowserForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sArg() As String
        sArg = Environment.GetCommandLineArgs

        ' Both combos start on their first suffix, so image paths have a suffix before the first
        ' selection.
        postercombo.SelectedIndex = 0
        webpagecombo.SelectedIndex = 0

        status1.Text = "Drag and drop movies on the list, and browse them. Click left to expand. Click or double click right to open item or directory."

        ' Element 0 is the program's own path, so a length of 2 means exactly one argument; its
        ' file is read as one list entry per line until Peek reports the end.
        If sArg.Length = 2 Then
            status1.Text = sArg(1)
            Dim MyStreamReader As StreamReader
            MyStreamReader = New StreamReader(sArg(1))

            While MyStreamReader.Peek <> -1
                filelistbox.Items.Add(MyStreamReader.ReadLine)
            End While

            MyStreamReader.Close()

        End If
    End Sub

    Private Sub webpagebox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles webpagebox.Click
        ' Process.Start on a path opens it with its associated program; the check skips the call
        ' when nothing is selected.
        If filelistbox.SelectedItem <> "" Then System.Diagnostics.Process.Start(filelistbox.SelectedItem)
    End Sub

    Private Sub posterbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles posterbox.Click

        ' If the box shows neither of the entry's two images, for example after a combo's text
        ' changed, the click does nothing.
        If webpagebox.ImageLocation = (filelistbox.SelectedItem + webpagecombo.Text) Then
            webpagebox.ImageLocation = filelistbox.SelectedItem + postercombo.Text
        Else
            If webpagebox.ImageLocation = (filelistbox.SelectedItem + postercombo.Text) Then
                webpagebox.ImageLocation = filelistbox.SelectedItem + webpagecombo.Text
            End If

        End If

    End Sub

    Private Sub webpagebox_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        webpagebox.ImageLocation = filelistbox.SelectedItem + webpagecombo.Text
    End Sub

    Private Sub webpagebox_DoubleClick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles webpagebox.DoubleClick
        ' For "C:\m\a.avi" this opens "C:\m", the entry's folder.
        If filelistbox.SelectedItem <> "" Then System.Diagnostics.Process.Start(Path.GetDirectoryName(filelistbox.SelectedItem))
    End Sub
End Class
