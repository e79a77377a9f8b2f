' Windows Forms and the program's fixed temp names take one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests

    ' Raises one of a control's own drag events, as Windows Forms does when a user drags onto it.
    Friend Shared Function Drag(ByVal target As Control, ByVal handler As String, ByVal data As DataObject) As DragEventArgs
        Dim e As New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy Or DragDropEffects.Move, DragDropEffects.None)
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {e})
        Return e
    End Function

    <Fact>
    Public Sub StartOpensForm1()
        Dim shown As Form = Nothing
        ' Closes the topmost form as soon as it waits for the user: a warning first, then the main form.
        Dim closeTopForm As EventHandler = Sub(sender, e)
                                               shown = Application.OpenForms(Application.OpenForms.Count - 1)
                                               shown.Close()
                                           End Sub
        AddHandler Application.Idle, closeTopForm
        Try
            GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
        Finally
            RemoveHandler Application.Idle, closeTopForm
        End Try
        Assert.IsType(Of Form1)(shown)
    End Sub

    <Fact>
    Public Sub DragOverDropBoxShowsCopyForFilesOnly()
        Using form As New Form1()
            Assert.Equal(DragDropEffects.Copy, Drag(form.TextBox1, "OnDragEnter", New DataObject(DataFormats.FileDrop, New String() {"clip.flv"})).Effect)
            Assert.Equal(DragDropEffects.None, Drag(form.TextBox1, "OnDragEnter", New DataObject(DataFormats.Text, "clip.flv")).Effect)
        End Using
    End Sub

    <Fact>
    Public Sub HelpMenuOpensAboutBoxThatOkCloses()
        Using form As New Form1()
            form.CWS2FWS変換君についてToolStripMenuItem.PerformClick()
            Dim about As AboutBox1 = Application.OpenForms.OfType(Of AboutBox1)().Single()
            Assert.Equal("CWS2FWS変換君", about.LabelProductName.Text)
            Assert.Equal("バージョン 3.0", about.LabelVersion.Text)
            about.OKButton.PerformClick()
            Assert.True(about.IsDisposed)
        End Using
    End Sub
End Class
