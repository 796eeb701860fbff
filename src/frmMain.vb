''' <summary>
''' Keeps a URL list in lstUrls mirrored line by line in urls.fav: loading reads the file, adding
''' appends to both, removing rewrites the file, and double-clicking opens the entry.
''' </summary>
Public Class frmMain

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim Writer As New IO.StreamWriter("urls.fav", True)
        lstUrls.Items.Add(txtUrl.Text)
        ' From no selection (-1) this picks the first item, so the new entry is selected only if
        ' the last one was.
        lstUrls.SelectedIndex = lstUrls.SelectedIndex + 1
        Writer.WriteLine(txtUrl.Text)
        Writer.Close()
    End Sub

    Private Sub btnFinished_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinished.Click
        Close()
    End Sub

    Sub DeleteLine(ByRef FileAddress As String, _
           ByRef lstUrls_selectedItem As String)


        Dim Lines As New List(Of String)
        Lines.AddRange(IO.File.ReadLines(FileAddress))
        ' Only the first equal line is removed; duplicates stay in the file.
        Lines.Remove(lstUrls_selectedItem)
        IO.File.WriteAllLines(FileAddress, Lines.ToArray)

    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' The file is updated first, since removing the item clears SelectedItem.
        DeleteLine("urls.fav", lstUrls.SelectedItem)
        lstUrls.Items.Remove(lstUrls.SelectedItem)
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If My.Computer.FileSystem.FileExists("urls.fav") Then
            Dim Reader As New IO.StreamReader("urls.fav", True)
            While Reader.Peek > -1
                lstUrls.Items.Add(Reader.ReadLine)
                ' Each line moves the selection down from -1, leaving the last loaded line
                ' selected.
                lstUrls.SelectedIndex = lstUrls.SelectedIndex + 1
            End While
            Reader.Close()
        Else
            ' Append mode creates an empty file for DeleteLine to read later.
            Dim Writer As New IO.StreamWriter("urls.fav", True)
            Writer.Close()
        End If
    End Sub

    Private Sub lstUrls_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstUrls.DoubleClick
        If lstUrls.SelectedItem IsNot Nothing Then
            Process.Start(lstUrls.SelectedItem.ToString)
        End If
    End Sub


End Class
