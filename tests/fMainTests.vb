''' <summary>
''' One test a job of the window, driven through its buttons, events and dialogs as a user does.
''' Each test works in a temporary folder of its own: folders a (holding a folder of its own) and
''' b, the files f1.txt and f2.txt, and the hidden folder .h and hidden file .h.txt.
''' </summary>
Public Class fMainTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own folder under the temp path, made unique by a new GUID in
    ''' hexadecimal digits, so tests never see each other's files; Dispose deletes it with
    ''' everything in it.
    ''' </summary>
    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "NorviTia-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The stored search path is captured before any test changes it, because tests set SearchPath
    ''' and closing a window saves the box's text; Dispose writes this value back.
    ''' </summary>
    Private ReadOnly SavedPath As String = Settings.SearchPath
    ''' <summary>
    ''' Every window opened through Open is kept here so that Dispose can dispose it after the test.
    ''' </summary>
    Private ReadOnly Forms As New List(Of Form)

    ''' <summary>
    ''' The tree is built before each test: a holding inner, b, .h, and three files, each holding
    ''' its own name as text.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Dir, "a", "inner"))
        Directory.CreateDirectory(Path.Combine(Dir, "b"))
        Directory.CreateDirectory(Path.Combine(Dir, ".h"))
        For Each name As String In {"f1.txt", "f2.txt", ".h.txt"}
            File.WriteAllText(Path.Combine(Dir, name), name)
        Next
    End Sub

    ''' <summary>
    ''' Cleanup runs in three steps: the windows are disposed, the captured search path is restored
    ''' and saved, and then the folder tree is removed recursively, including files a test wrote
    ''' into it such as list.txt.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Forms
            f.Dispose()
        Next
        Settings.SearchPath = SavedPath
        Settings.Save()
        Directory.Delete(Dir, True)
    End Sub

    Private Shared ReadOnly Property Settings As Global.NorviTia.My.MySettings
        Get
            Return Global.NorviTia.My.MySettings.Default
        End Get
    End Property

    ''' <summary>
    ''' The window passed in is used if there is one, such as a DropTarget; otherwise a plain fMain
    ''' is made. It is registered for disposal before it is shown.
    ''' </summary>
    Private Function Open(Optional form As fMain = Nothing) As fMain
        form = If(form, New fMain)
        Forms.Add(form)
        form.Show()
        Return form
    End Function

    ''' <summary>A window on the test folder, with its top level added to the list.</summary>
    Private Function Listed(Optional files As Boolean = False, Optional hidden As Boolean = False) As fMain
        ' The folder and both check boxes are set before the click, because AddToList reads them
        ' when it runs. With the defaults, only a and b are listed.
        Dim form As fMain = Open()
        form.tDIR.Text = Dir
        form.chkFiles.Checked = files
        form.chkHidden.Checked = hidden
        form.bGenerate.PerformClick()
        Return form
    End Function

    Private Shared Function Items(form As fMain) As String()
        ' Sorting uses ordinal order, so the result does not depend on the order the folder was
        ' read in. A '.' sorts before letters, which puts .h and .h.txt ahead of a.
        Return form.listB.Items.Cast(Of String).OrderBy(Function(s) s, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>Answers the next modal dialog, once it shows, by pressing the button with that text.</summary>
    Private Shared Sub Answer(button As String, Optional seen As Action(Of Form) = Nothing)
        ' The caller must call this before the click that opens the dialog, because that click
        ' blocks until the dialog closes. The timer polls every 100 ms. It is disposed on the
        ' first tick that finds a modal form, so the answer is given only once. First throws if no
        ' button has the given text.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                If dialog Is Nothing Then Return
                timer.Dispose()
                If seen IsNot Nothing Then seen(dialog)
                dialog.Controls.OfType(Of Button).First(Function(b) b.Text = button).PerformClick()
            End Sub
        timer.Start()
    End Sub

    ''' <summary>The text of a message box, which Mono's message box form keeps in UIAMessage.</summary>
    Private Shared Function Message(box As Form) As String
        Return CStr(box.GetType().GetProperty("UIAMessage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
    End Function

    <Fact>
    Public Sub StartShowsMyDocumentsWithNoSavedPathAndTheCopyright()
        ' An empty saved path makes the window start in the My Documents folder.
        Settings.SearchPath = ""
        Dim form As fMain = Open()
        Assert.Equal(My.Computer.FileSystem.SpecialDirectories.MyDocuments, form.tDIR.Text)
        Assert.Equal("Copyright © NorviTia 2026", form.lblCopyright.Text)
    End Sub

    <Fact>
    Public Sub CloseSavesTheSearchPathForTheNextStart()
        Dim form As fMain = Open()
        form.tDIR.Text = Dir
        form.Close()
        ' Reload re-reads the stored settings, so the next window shows what Close actually saved,
        ' not a value still held in memory.
        Settings.Reload()
        Assert.Equal(Dir, Open().tDIR.Text)
    End Sub

    <Fact>
    Public Sub BrowsePutsTheChosenFolderIntoTheBoxAndEnablesAddToList()
        Dim form As fMain = Listed()
        Dim before As String = form.tDIR.Text
        ' The dialog is preset to a. Cancel then leaves the box unchanged and AddToList stays
        ' disabled because the list is filled, while OK puts a into the box.
        form.FolderD.SelectedPath = Path.Combine(Dir, "a")
        Answer("Cancel")
        form.bBrowse.PerformClick()
        Assert.Equal(before, form.tDIR.Text)
        Assert.False(form.bGenerate.Enabled)

        Answer("OK")
        form.bBrowse.PerformClick()
        Assert.Equal(Path.Combine(Dir, "a"), form.tDIR.Text)
        Assert.True(form.bGenerate.Enabled)
    End Sub

    <Fact>
    Public Sub AddToListListsTheTopLevelWithFilesAndHiddenItemsOnlyWhenChecked()
        Dim form As fMain = Listed()
        Assert.Equal({"a", "b"}, Items(form))
        Assert.Equal("2 items found", form.lblStatus.Text)
        Assert.False(form.bGenerate.Enabled)

        Assert.Equal({"a", "b", "f1.txt", "f2.txt"}, Items(Listed(files:=True)))
        Assert.Equal({".h", ".h.txt", "a", "b", "f1.txt", "f2.txt"}, Items(Listed(files:=True, hidden:=True)))
    End Sub

    <Fact>
    Public Sub GenerateRefillsTheListWithoutDuplicates()
        Dim form As fMain = Listed()
        ' Refresh after adding c gives 3 items rather than 5, so the earlier a and b are replaced,
        ' not appended to.
        Directory.CreateDirectory(Path.Combine(Dir, "c"))
        form.bRefresh.PerformClick()
        Assert.Equal({"a", "b", "c"}, Items(form))
        Assert.Equal("3 items found", form.lblStatus.Text)

        Dim said As String = Nothing
        ' A missing folder shows this message and leaves the count at 0.
        form.tDIR.Text = Path.Combine(Dir, "gone")
        Answer("OK", Sub(box) said = Message(box))
        form.bRefresh.PerformClick()
        Assert.Equal("Could not read the folder " & form.tDIR.Text, said)
        Assert.Equal("0 items found", form.lblStatus.Text)
    End Sub

    ''' <summary>
    ''' This subclass exists to call the protected OnDragEnter and OnDragDrop handlers directly.
    ''' </summary>
    Private Class DropTarget
        Inherits fMain

        Public Function Drop(data As DataObject) As DragDropEffects
            ' The same event args pass through both handlers, so the Effect that OnDragEnter sets
            ' is what OnDragDrop sees and what Drop returns.
            Dim e As New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
            OnDragEnter(e)
            OnDragDrop(e)
            Return e.Effect
        End Function
    End Class

    <Fact>
    Public Sub DropAddsTheNamesOfDroppedFilesAndFolders()
        Dim form As DropTarget = CType(Open(New DropTarget), DropTarget)
        ' Plain text is refused with None, and nothing is added.
        Assert.Equal(DragDropEffects.None, form.Drop(New DataObject(DataFormats.Text, "a")))
        Assert.Empty(form.listB.Items)

        Dim dropped As String() = {Path.Combine(Dir, "a"), Path.Combine(Dir, "f1.txt")}
        Assert.Equal(DragDropEffects.All, form.Drop(New DataObject(DataFormats.FileDrop, dropped)))
        ' Only the names are listed, not the full paths that were dropped.
        Assert.Equal({"a", "f1.txt"}, Items(form))
        Assert.Equal("2 items found", form.lblStatus.Text)
    End Sub

    <Fact>
    Public Sub SaveAsWritesTheItemsOnePerLine()
        Dim form As fMain = Listed()
        form.SaveD.FileName = Path.Combine(Dir, "list.txt")
        Answer("Save")
        form.bSaveAs.PerformClick()
        ' The items are joined by newlines with none after the last one.
        Assert.Equal("a" & vbNewLine & "b", File.ReadAllText(Path.Combine(Dir, "list.txt")))
    End Sub

    <Fact>
    Public Sub CopyPutsTheListOnTheClipboardOrSaysItIsEmpty()
        Dim form As fMain = Listed()
        Dim said As String = Nothing
        Answer("OK", Sub(box) said = Message(box))
        form.bCopy.PerformClick()
        Assert.Equal("a" & vbNewLine & "b", Clipboard.GetText())
        Assert.Equal("List copied to clipboard", said)

        form.listB.Items.Clear()
        Answer("OK", Sub(box) said = Message(box))
        form.bCopy.PerformClick()
        Assert.Equal("Could not copy to clipboard due to empty data", said)
    End Sub

    <Fact>
    Public Sub RemoveTakesTheSelectedItemAndEnablesAddToListOnceEmpty()
        Dim form As fMain = Listed()
        ' Items are strings, so an item is selected by its text.
        form.listB.SelectedItem = "a"
        form.bRemove.PerformClick()
        Assert.Equal({"b"}, Items(form))
        Assert.False(form.bGenerate.Enabled)
        Assert.Equal("1 items found", form.lblStatus.Text)

        form.listB.SelectedItem = "b"
        form.bRemove.PerformClick()
        Assert.True(form.bGenerate.Enabled)
    End Sub

    <Fact>
    Public Sub ClearAllEmptiesTheListOnlyWhenAnsweredYes()
        Dim form As fMain = Listed()
        ' Answering No keeps the list and leaves AddToList disabled.
        Answer("No")
        form.bClear.PerformClick()
        Assert.Equal({"a", "b"}, Items(form))
        Assert.False(form.bGenerate.Enabled)

        Answer("Yes")
        form.bClear.PerformClick()
        Assert.Empty(form.listB.Items)
        Assert.True(form.bGenerate.Enabled)
        Assert.Equal("0 items found", form.lblStatus.Text)
    End Sub

End Class
