<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MapDrive
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RemotePath = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PersistentConn = New System.Windows.Forms.CheckBox()
        Me.DriveLetter = New System.Windows.Forms.ComboBox()
        Me.CreateMap = New System.Windows.Forms.Button()
        Me.CancelMap = New System.Windows.Forms.Button()
        Me.UserName = New System.Windows.Forms.TextBox()
        Me.Password = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'RemotePath
        '
        Me.RemotePath.Location = New System.Drawing.Point(94, 16)
        Me.RemotePath.Name = "RemotePath"
        Me.RemotePath.Size = New System.Drawing.Size(138, 20)
        Me.RemotePath.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Network Path:"
        '
        'PersistentConn
        '
        Me.PersistentConn.AutoSize = True
        Me.PersistentConn.Location = New System.Drawing.Point(160, 58)
        Me.PersistentConn.Name = "PersistentConn"
        Me.PersistentConn.Size = New System.Drawing.Size(72, 17)
        Me.PersistentConn.TabIndex = 2
        Me.PersistentConn.Text = "Persistent"
        Me.PersistentConn.UseVisualStyleBackColor = True
        '
        'DriveLetter
        '
        Me.DriveLetter.FormattingEnabled = True
        Me.DriveLetter.Items.AddRange(New Object() {"C:", "D:", "E:", "F:", "G:", "H:", "I:", "J:", "K:", "L:", "M:", "N:", "O:", "P:", "Q:", "R:", "S:", "T:", "U:", "V:", "W:", "X:", "Y:", "Z:"})
        Me.DriveLetter.Location = New System.Drawing.Point(16, 58)
        Me.DriveLetter.Name = "DriveLetter"
        Me.DriveLetter.Size = New System.Drawing.Size(121, 21)
        Me.DriveLetter.TabIndex = 3
        Me.DriveLetter.Text = "Choose Drive Letter"
        '
        'CreateMap
        '
        Me.CreateMap.Location = New System.Drawing.Point(34, 211)
        Me.CreateMap.Name = "CreateMap"
        Me.CreateMap.Size = New System.Drawing.Size(75, 23)
        Me.CreateMap.TabIndex = 4
        Me.CreateMap.Text = "Map Drive"
        Me.CreateMap.UseVisualStyleBackColor = True
        '
        'CancelMap
        '
        Me.CancelMap.Location = New System.Drawing.Point(146, 211)
        Me.CancelMap.Name = "CancelMap"
        Me.CancelMap.Size = New System.Drawing.Size(75, 23)
        Me.CancelMap.TabIndex = 5
        Me.CancelMap.Text = "Cancel"
        Me.CancelMap.UseVisualStyleBackColor = True
        '
        'UserName
        '
        Me.UserName.Location = New System.Drawing.Point(94, 112)
        Me.UserName.Name = "UserName"
        Me.UserName.Size = New System.Drawing.Size(138, 20)
        Me.UserName.TabIndex = 7
        '
        'Password
        '
        Me.Password.Location = New System.Drawing.Point(94, 149)
        Me.Password.Name = "Password"
        Me.Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Password.Size = New System.Drawing.Size(138, 20)
        Me.Password.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "User Name:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Password:"
        '
        'MapDrive
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(266, 256)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Password)
        Me.Controls.Add(Me.UserName)
        Me.Controls.Add(Me.CancelMap)
        Me.Controls.Add(Me.CreateMap)
        Me.Controls.Add(Me.DriveLetter)
        Me.Controls.Add(Me.PersistentConn)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RemotePath)
        Me.Name = "MapDrive"
        Me.Text = "MapDrive"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RemotePath As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PersistentConn As System.Windows.Forms.CheckBox
    Friend WithEvents DriveLetter As System.Windows.Forms.ComboBox
    Friend WithEvents CreateMap As System.Windows.Forms.Button
    Friend WithEvents CancelMap As System.Windows.Forms.Button
    Friend WithEvents UserName As System.Windows.Forms.TextBox
    Friend WithEvents Password As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
