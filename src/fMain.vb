' Lists the names of the folders, and optionally the files, found directly inside a chosen folder,
' and lets the user add dropped files, remove or clear entries, and export the list to a text file
' or the clipboard. The folder path comes from a saved setting or the Documents folder on load.
' The generate and refresh buttons read that path, and it is saved again when the window closes.
' StatusSet rewrites the item count after each change to the list. Only entry names are kept, so
' exports contain names, not full paths.
Imports Microsoft.VisualBasic.FileIO
Imports System.IO

Public Class fMain

#Region " Functions "

    ''' <summary>
    ''' Appends without clearing the list, so refresh clears first and generate relies on its button
    ''' being disabled afterwards. The ListItem objects are filled in, but only their Name reaches
    ''' the list box.
    ''' </summary>
    Private Sub AddToList(CurrentPath As String)

        Try

            ' Subfolders go in before files, and only the immediate level is read, not nested
            ' folders.
            For Each SubFolder As String In My.Computer.FileSystem.GetDirectories(CurrentPath)
                Dim Dir As New ListItem

                Dir.ID = SubFolder
                Dir.Name = My.Computer.FileSystem.GetFileInfo(SubFolder).Name
                Dir.IsFile = False

                If chkHidden.Checked = True Then
                    listB.Items.Add(Dir.Name)
                Else
                    ' Masks the attribute flags, so an entry that is both hidden and read-only
                    ' still counts as hidden and is skipped while the hidden box is unchecked.
                    If (File.GetAttributes(SubFolder) And FileAttributes.Hidden) <> FileAttributes.Hidden Then
                        listB.Items.Add(Dir.Name)
                    End If
                End If

            Next

            ' With the files box unchecked, only folders are listed.
            If chkFiles.Checked = True Then

                For Each subFile As String In My.Computer.FileSystem.GetFiles(CurrentPath)

                    Dim File As New ListItem

                    File.ID = subFile
                    File.Name = My.Computer.FileSystem.GetFileInfo(subFile).Name
                    File.IsFile = True

                    If chkHidden.Checked = True Then
                        listB.Items.Add(File.Name)
                    Else
                        If (System.IO.File.GetAttributes(subFile) And System.IO.FileAttributes.Hidden) <> System.IO.FileAttributes.Hidden Then
                            listB.Items.Add(File.Name)
                        End If
                    End If

                Next

            End If

        Catch ex As Exception
            ' A saved path that is gone or cannot be read is reported instead of ending the program.
            MsgBox("Could not read the folder " & CurrentPath, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Alrotro DataList")
        End Try

        ' Also runs after the error message, so the count matches whatever entries were added
        ' before the failure.
        StatusSet()

    End Sub

    Private Sub StatusSet()

        lblStatus.Text = listB.Items.Count.ToString & " items found"

    End Sub

#End Region

#Region " List item - drag and drop "

    ''' <summary>
    ''' Dropped items are added by name only, with no hidden filtering and no duplicate check. A
    ''' refresh discards them.
    ''' </summary>
    Private Sub fMain_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim Filenames() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())

            For Each Filename As String In Filenames

                Dim File As String = My.Computer.FileSystem.GetFileInfo(Filename).Name

                listB.Items.Add(File)

            Next

            My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)

            StatusSet()

        End If

    End Sub

    Private Sub fMain_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Any effect other than None is needed for the DragDrop event to fire. Data that is
            ' not a file drop is refused here.
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

#End Region

#Region " Window load "

    Private Sub fMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' An empty setting means no folder has been saved yet, so the Documents folder is used.
        If My.Settings.SearchPath = "" Then
            tDIR.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Else
            tDIR.Text = My.Settings.SearchPath
        End If

        lblCopyright.Text = My.Application.Info.Copyright

    End Sub

#End Region

#Region " Toolstrip menuitems "

    Private Sub bBrowse_Click(sender As System.Object, e As System.EventArgs) Handles bBrowse.Click

        ' Only a confirmed choice replaces the path and turns generate back on.
        If FolderD.ShowDialog = DialogResult.OK Then

            tDIR.Text = FolderD.SelectedPath

            bGenerate.Enabled = True

        End If

    End Sub

    Private Sub bGenerate_Click(sender As System.Object, e As System.EventArgs) Handles bGenerate.Click

        AddToList(tDIR.Text)

        ' Disabled so a second click cannot add the same entries twice; browse and clear turn it
        ' back on, and so does remove once the list is empty.
        bGenerate.Enabled = False

        StatusSet()

    End Sub

    Private Sub bSaveAs_Click(sender As System.Object, e As System.EventArgs) Handles bSaveAs.Click

        Dim data As String = ""

        ' Joins entries with line breaks and no trailing break. An empty list gives an empty
        ' string.
        For Each item As String In listB.Items

            If data = "" Then
                data = item
            Else
                data = data & vbNewLine & item
            End If

        Next

        If SaveD.ShowDialog = DialogResult.OK Then

            ' False overwrites an existing file rather than appending to it.
            My.Computer.FileSystem.WriteAllText(SaveD.FileName, data, False)

        End If

    End Sub

    Private Sub bClear_Click(sender As System.Object, e As System.EventArgs) Handles bClear.Click

        If MsgBox("Are you sure you want to clear the list?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Clear List") = MsgBoxResult.Yes Then

            listB.Items.Clear()

            bGenerate.Enabled = True

            StatusSet()

        End If

    End Sub

    Private Sub bRemove_Click(sender As System.Object, e As System.EventArgs) Handles bRemove.Click

        listB.Items.Remove(listB.SelectedItem)

        bGenerate.Enabled = (listB.Items.Count = 0)

        StatusSet()

    End Sub

    Private Sub bCopy_Click(sender As System.Object, e As System.EventArgs) Handles bCopy.Click

        Try

            Dim data As String = ""

            For Each item As String In listB.Items

                If data = "" Then
                    data = item
                Else
                    data = data & vbNewLine & item
                End If

            Next

            ' SetText throws on an empty string, which is the case the catch reports when the list
            ' is empty.
            My.Computer.Clipboard.SetText(data)

            MsgBox("List copied to clipboard", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Alrotro DataList")

        Catch ex As Exception
            MsgBox("Could not copy to clipboard due to empty data", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Alrotro DataList")
        End Try

    End Sub

    Private Sub bRefresh_Click(sender As System.Object, e As System.EventArgs) Handles bRefresh.Click

        ' Clearing first keeps refresh from duplicating entries. The state of the generate button
        ' is left unchanged.
        listB.Items.Clear()

        AddToList(tDIR.Text)

        StatusSet()

    End Sub

#End Region

#Region " Exit application "

    Private Sub fMain_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Saves the path as typed, even if it was never used to generate a list.
        My.Settings.SearchPath = tDIR.Text

        My.Settings.Save()

    End Sub

#End Region

End Class
