Public Class dlgSaveBitmap
    Dim DefaultPath As String

    Public Sub New(ByVal path As String)
        InitializeComponent()
        DefaultPath = path
        txtPath.Text = path
    End Sub

    'sub which handles the click event of ok button
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' OK_Button has no DialogResult set in the designer, so the caller only sees OK because it
        ' is set here.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    'subroutine which handles the click event of cancel button
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    'sub which handles the click event of btnfold button
    Private Sub btnfold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfold.Click
        Dim fld As New FolderBrowserDialog
        With fld
            .ShowNewFolderButton = True
            .SelectedPath = DefaultPath
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then txtPath.Text = .SelectedPath
        End With
    End Sub

    'property which gets the save to path
    Public ReadOnly Property SaveTo() As String
        Get
            ' Returns the text exactly as typed, so it may be empty or name a folder that does not
            ' exist; nothing here checks it.
            SaveTo = txtPath.Text
        End Get
    End Property
End Class
