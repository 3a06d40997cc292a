' Builds a text description of three items selected on the DorraRio form, sizes and centres this
' window to fit it, and places a link label on each item's "Web Link" row. Each item's displayed
' name is looked up in Itemname to get an index into ProdCode, ProdName and IDTable. The first
' item is left out when DorraRio.LButton is checked. The load handler measures the text built so
' far after each item, so each link label lines up with its caption. The links open a catalog page
' for the item, and Save writes the text without those caption rows.
Imports System.IO

Public Class Description

    Private Sub Description_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Descstr, Weblink As String

        Dim Descfont As New Font("MS UI Gothic", 9)
        Weblink = Space(4) & "Web Link : "
        ' Link labels start where the indented "Web Link : " caption ends, measured in the same
        ' font the label text is measured with.
        Dim LinkLeft = DescLabel.Left + TextRenderer.MeasureText(Weblink, Descfont).Width
        Dim Product1Hight, Product2Hight, Product3Hight As Integer
        Dim Item1Visible As Boolean
        Dim ScreenWidth, ScreenHeight As Integer
        Dim ItemCnt As Integer

        If DorraRio.LButton.Checked = False Then
            ' Linear search by name; if nothing matches, the For loop leaves ItemCnt at
            ' UBound(Itemname) + 1.
            For ItemCnt = 0 To UBound(Itemname)
                If DorraRio.Item1Name.Text = Itemname(ItemCnt) Then
                    Exit For
                End If
            Next
            ' ProdCode holds 1-based codes, so subtracting 1 gives the ProdName index; a code of 3
            ' reads ProdName(2).
            Descstr = ProdName(ProdCode(ItemCnt) - 1) & vbCrLf & vbCrLf
            Descstr = Descstr & Space(4) & "Itemname : " & DorraRio.Item1Name.Text & vbCrLf
            Descstr = Descstr & Space(4) & IDTable(ItemCnt).Description
            ' Order matters: " , &&" is replaced first so that pair yields one line break rather
            ' than two, then any leftover " , " or "&&" separator starts its own indented line.
            Descstr = Replace(Descstr, " , &&", vbCrLf & Space(4))
            Descstr = Replace(Descstr, " , ", vbCrLf & Space(4))
            Descstr = Replace(Descstr, "&&", vbCrLf & Space(4))
            ' Measured before the caption is appended, so this height is the Y of the row where
            ' "Web Link : " will appear.
            Product1Hight = DescLabel.Top + TextRenderer.MeasureText(Descstr, Descfont).Height

            Descstr = Descstr & vbCrLf & Weblink & vbCrLf
            lnkItem1.Visible = True
            Item1Visible = True
        Else
            lnkItem1.Visible = False
            Item1Visible = False
        End If

        For ItemCnt = 0 To UBound(Itemname)
            If DorraRio.Item2Name.Text = Itemname(ItemCnt) Then
                Exit For
            End If
        Next
        ' The blank separator line is added only when item 1 was written; otherwise item 2 opens
        ' the text.
        If DorraRio.LButton.Checked = False Then
            Descstr = Descstr & vbCrLf
        End If
        Descstr = Descstr & ProdName(ProdCode(ItemCnt) - 1) & vbCrLf & vbCrLf
        Descstr = Descstr & Space(4) & "Itemname : " & DorraRio.Item2Name.Text & vbCrLf
        Descstr = Descstr & Space(4) & IDTable(ItemCnt).Description
        Descstr = Replace(Descstr, " , &&", vbCrLf & Space(4))
        Descstr = Replace(Descstr, " , ", vbCrLf & Space(4))
        Descstr = Replace(Descstr, "&&", vbCrLf & Space(4))
        Product2Hight = DescLabel.Top + TextRenderer.MeasureText(Descstr, Descfont).Height

        Descstr = Descstr & vbCrLf & Weblink & vbCrLf
        For ItemCnt = 0 To UBound(Itemname)
            If DorraRio.Item3Name.Text = Itemname(ItemCnt) Then
                Exit For
            End If
        Next
        Descstr = Descstr & vbCrLf
        Descstr = Descstr & ProdName(ProdCode(ItemCnt) - 1) & vbCrLf & vbCrLf
        Descstr = Descstr & Space(4) & "Itemname : " & DorraRio.Item3Name.Text & vbCrLf
        Descstr = Descstr & Space(4) & IDTable(ItemCnt).Description
        Descstr = Replace(Descstr, " , &&", vbCrLf & Space(4))
        Descstr = Replace(Descstr, " , ", vbCrLf & Space(4))
        Descstr = Replace(Descstr, "&&", vbCrLf & Space(4))
        Product3Hight = DescLabel.Top + TextRenderer.MeasureText(Descstr, Descfont).Height
        Descstr = Descstr & vbCrLf & Weblink & vbCrLf

        ' The window fits the full measured text plus 40 px across and 90 px down, which leaves
        ' room for the buttons placed 50 px above the bottom edge.
        ScreenWidth = TextRenderer.MeasureText(Descstr, Descfont).Width
        ScreenHeight = TextRenderer.MeasureText(Descstr, Descfont).Height
        Descfont.Dispose()
        Me.ClientSize = New Size(ScreenWidth + 40, ScreenHeight + 90)
        ' Centres this form over DorraRio; Me.Width already reflects the ClientSize just set.
        Me.Location = New Point(CInt(DorraRio.Location.X + (DorraRio.Width - Me.Width) / 2), CInt(DorraRio.Location.Y + (DorraRio.Height - Me.Height) / 2))
        ' Save and Close sit on either side of the centre, 70 px left and 10 px right; with a
        ' client width of 400, Save is at x=130 and Close at x=210.
        Me.DescSave.Location = New Point(CInt((Me.ClientSize.Width / 2) - 70), Me.ClientSize.Height - 50)
        Me.DescClose.Location = New Point(CInt((Me.ClientSize.Width / 2) + 10), Me.ClientSize.Height - 50)
        ' When item 1 is skipped, lnkItem1 stays hidden and is not moved.
        If Item1Visible Then
            lnkItem1.Location = New Point(LinkLeft, Product1Hight)
        End If
        lnkItem2.Location = New Point(LinkLeft, Product2Hight)
        lnkItem3.Location = New Point(LinkLeft, Product3Hight)
        DescLabel.Text = Descstr
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
    End Sub

    Private Sub lnkItem1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkItem1.LinkClicked
        ' Opens the catalog detail page, passing item 1's name as the pn query value.
        System.Diagnostics.Process.Start("http://catalog.example/parts/detail?u=M&pn=" & DorraRio.Item1Name.Text)
    End Sub

    Private Sub lnkItem2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkItem2.LinkClicked
        System.Diagnostics.Process.Start("http://catalog.example/parts/detail?u=M&pn=" & DorraRio.Item2Name.Text)
    End Sub

    Private Sub lnkItem3_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkItem3.LinkClicked
        System.Diagnostics.Process.Start("http://catalog.example/parts/detail?u=M&pn=" & DorraRio.Item3Name.Text)
    End Sub

    Private Sub DescSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescSave.Click
        Dim SaveDataFile As New SaveFileDialog()

        SaveDataFile.Filter = "Data Text(*.txt)|*.txt"
        SaveDataFile.Title = "Save Description"

        SaveDataFile.RestoreDirectory = True

        If SaveDataFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim sw As New StreamWriter(SaveDataFile.FileName)
            ' The "Web Link : " rows only anchor the link labels, so they are removed from the
            ' saved text together with their line break.
            sw.Write(Replace(DescLabel.Text, Space(4) & "Web Link : " & vbCrLf, ""))
            sw.Close()
        End If
    End Sub

    Private Sub DescClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescClose.Click
        Me.Close()
    End Sub

    Private Sub DescSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescSave.MouseLeave
        ' Turning the tooltip off and on again dismisses a tip still showing as the pointer
        ' leaves, and it is re-armed for the next hover.
        ToolTip1.Active = False
        ToolTip1.Active = True
    End Sub

    Private Sub DescClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescClose.MouseLeave
        ' Same tooltip reset as for the Save button.
        ToolTip1.Active = False
        ToolTip1.Active = True
    End Sub
End Class
