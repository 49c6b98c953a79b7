''' <summary>
''' Lists the project's panel type files to tick for printing. OK hands the ticked ones back through
''' mPublic: SelectedTypes holds each ticked file name at its list index, SelectedListIndex their
''' number and TotalPanelType the last list index.
''' </summary>
Public Class frmPrintSelection

    Private Sub frmPrintSelection_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.Icon = mPublic.FormIcon
        For Each fileName As String In System.IO.Directory.GetFiles(mPublic.strTheProjectPath, "*.pty")
            lstPanelTypes.Items.Add(System.IO.Path.GetFileName(fileName))
        Next
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ReDim mPublic.SelectedTypes(lstPanelTypes.Items.Count - 1)
        mPublic.SelectedListIndex = 0
        For i As Integer = 0 To lstPanelTypes.Items.Count - 1
            If lstPanelTypes.GetItemChecked(i) Then
                mPublic.SelectedTypes(i) = CStr(lstPanelTypes.Items(i))
                mPublic.SelectedListIndex += 1
            End If
        Next
        mPublic.TotalPanelType = lstPanelTypes.Items.Count - 1
        mPublic.bPrint = mPublic.SelectedListIndex > 0
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        mPublic.SelectedListIndex = 0
        mPublic.bPrint = False
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
