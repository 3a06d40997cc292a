''' <summary>
''' Loads Parts.txt from the application folder into the parts data, fills three combo boxes with
''' every part number, selecting the first, and opens Description modally on demand.
''' </summary>
Public Class DorraRio

    Private Sub DorraRio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadParts(IO.Path.Combine(My.Application.Info.DirectoryPath, "Parts.txt"))
        For Each ItemBox As ComboBox In New ComboBox() {Item1Name, Item2Name, Item3Name}
            ItemBox.Items.AddRange(Itemname)
            ItemBox.SelectedIndex = 0
        Next
    End Sub

    Private Sub DescButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescButton.Click
        Description.ShowDialog()
    End Sub
End Class
