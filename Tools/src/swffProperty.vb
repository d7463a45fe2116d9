Partial Public Class swffProperty

    Public Sub New()
        'Call the constructor of the Forms.Form class.
        MyBase.New()
        Application.EnableVisualStyles()
        'Required for Win Form Designer support
        InitializeComponent()
    End Sub

    Private Sub swfbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfbCancel.Click
        ' An empty name sets Cancel apart from OK; both only end the dialog, keeping its fields
        ' readable (a dialog result also gives the caller back its window under Mono).
        Me.swftbName.Text = ""
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub swfbOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfbOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub swffProperty_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim stPath As String = Application.StartupPath
        Dim stFileName As String = IO.Path.Combine(stPath, "properties.txt")
        ' Offers one name per line from properties.txt beside the program; without the file the
        ' list is left as is.
        If IO.File.Exists(stFileName) Then
            swftbName.Items.Clear()
            Dim inPath As New System.IO.StreamReader(stFileName)
            Dim stLine As String
            Do
                stLine = inPath.ReadLine
                If stLine Is Nothing Then
                    Exit Do
                End If
                swftbName.Items.Add(stLine)
            Loop
            inPath.Close()
        End If
        swftbName.Select()
    End Sub

End Class
