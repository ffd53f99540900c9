<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs serially, as the assembly attribute above requires, because every test class shares the Ui
''' module's fields and timer.
''' </summary>
Public Class FormTests

    ' The form's controls are Private: tests reach them by name with Controls.Find.
    <Fact>
    Public Sub FormShowsItsTabs()
        ' Created directly rather than through Open, so no timer closes modal boxes in this test.
        Using frm As New RgrTest_Tabbed
            frm.Show()
            Dim tabs As TabControl = frm.Controls.Find("tabMain", True)(0)
            Assert.Equal(7, tabs.TabPages.Count)
            For Each page As TabPage In tabs.TabPages
                tabs.SelectedTab = page
                ' Lets the tab change be processed before the page's visibility is checked.
                Application.DoEvents()
                Assert.True(page.Visible, page.Name)
            Next
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CloseButtonClosesTheWindow()
        Using f = Open("tabInitCW")
            Click(f, "btnClose")
            ' Close disposes a form shown modelessly, so IsDisposed shows the button closed the
            ' window.
            Assert.True(f.IsDisposed)
        End Using
    End Sub

End Class
