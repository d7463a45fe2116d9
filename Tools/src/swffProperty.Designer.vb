Imports System.ComponentModel
Partial Class swffProperty
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents swfbOK As System.Windows.Forms.Button
    Friend WithEvents swfbCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents swftbValue As System.Windows.Forms.TextBox
    Friend WithEvents swfcbType As System.Windows.Forms.ComboBox
    Friend WithEvents swftbName As System.Windows.Forms.ComboBox

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(swffProperty))
        Me.swfbOK = New System.Windows.Forms.Button
        Me.swfbCancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.swftbValue = New System.Windows.Forms.TextBox
        Me.swfcbType = New System.Windows.Forms.ComboBox
        Me.swftbName = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'swfbOK
        '
        Me.swfbOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.swfbOK.Location = New System.Drawing.Point(169, 128)
        Me.swfbOK.Name = "swfbOK"
        Me.swfbOK.Size = New System.Drawing.Size(64, 24)
        Me.swfbOK.TabIndex = 0
        Me.swfbOK.Text = "Ok"
        '
        'swfbCancel
        '
        Me.swfbCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.swfbCancel.Location = New System.Drawing.Point(99, 128)
        Me.swfbCancel.Name = "swfbCancel"
        Me.swfbCancel.Size = New System.Drawing.Size(64, 24)
        Me.swfbCancel.TabIndex = 1
        Me.swfbCancel.Text = "Annuler"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(0, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Nom "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(0, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Type"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(0, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Valeur"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'swftbValue
        '
        Me.swftbValue.Location = New System.Drawing.Point(72, 88)
        Me.swftbValue.Name = "swftbValue"
        Me.swftbValue.Size = New System.Drawing.Size(152, 20)
        Me.swftbValue.TabIndex = 6
        '
        'swfcbType
        '
        Me.swfcbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.swfcbType.Location = New System.Drawing.Point(72, 56)
        Me.swfcbType.Name = "swfcbType"
        Me.swfcbType.Size = New System.Drawing.Size(152, 21)
        Me.swfcbType.TabIndex = 7
        '
        'swftbName
        '
        Me.swftbName.Location = New System.Drawing.Point(72, 24)
        Me.swftbName.Name = "swftbName"
        Me.swftbName.Size = New System.Drawing.Size(152, 21)
        Me.swftbName.TabIndex = 8
        '
        'swffProperty
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(244, 158)
        Me.Controls.Add(Me.swftbName)
        Me.Controls.Add(Me.swftbValue)
        Me.Controls.Add(Me.swfcbType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.swfbOK)
        Me.Controls.Add(Me.swfbCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "swffProperty"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Propriété"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
