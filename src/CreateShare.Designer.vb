<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CreateShare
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
        Me.SelectFolder = New System.Windows.Forms.Button
        Me.LocalPath = New System.Windows.Forms.TextBox
        Me.ShareFolder = New System.Windows.Forms.Button
        Me.CancelShare = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.ShareName = New System.Windows.Forms.TextBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.SuspendLayout()
        '
        'SelectFolder
        '
        Me.SelectFolder.Location = New System.Drawing.Point(282, 55)
        Me.SelectFolder.Name = "SelectFolder"
        Me.SelectFolder.Size = New System.Drawing.Size(103, 23)
        Me.SelectFolder.TabIndex = 0
        Me.SelectFolder.Text = "Select Folder"
        Me.SelectFolder.UseVisualStyleBackColor = True
        '
        'LocalPath
        '
        Me.LocalPath.Location = New System.Drawing.Point(12, 57)
        Me.LocalPath.Name = "LocalPath"
        Me.LocalPath.Size = New System.Drawing.Size(264, 20)
        Me.LocalPath.TabIndex = 1
        '
        'ShareFolder
        '
        Me.ShareFolder.Location = New System.Drawing.Point(85, 115)
        Me.ShareFolder.Name = "ShareFolder"
        Me.ShareFolder.Size = New System.Drawing.Size(75, 23)
        Me.ShareFolder.TabIndex = 2
        Me.ShareFolder.Text = "Share"
        Me.ShareFolder.UseVisualStyleBackColor = True
        '
        'CancelShare
        '
        Me.CancelShare.Location = New System.Drawing.Point(255, 115)
        Me.CancelShare.Name = "CancelShare"
        Me.CancelShare.Size = New System.Drawing.Size(75, 23)
        Me.CancelShare.TabIndex = 3
        Me.CancelShare.Text = "Cancel"
        Me.CancelShare.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Share Name:"
        '
        'ShareName
        '
        Me.ShareName.Location = New System.Drawing.Point(84, 21)
        Me.ShareName.Name = "ShareName"
        Me.ShareName.Size = New System.Drawing.Size(118, 20)
        Me.ShareName.TabIndex = 5
        '
        'CreateShare
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 171)
        Me.Controls.Add(Me.ShareName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CancelShare)
        Me.Controls.Add(Me.ShareFolder)
        Me.Controls.Add(Me.LocalPath)
        Me.Controls.Add(Me.SelectFolder)
        Me.Name = "CreateShare"
        Me.Text = "Add Share"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SelectFolder As System.Windows.Forms.Button
    Friend WithEvents LocalPath As System.Windows.Forms.TextBox
    Friend WithEvents ShareFolder As System.Windows.Forms.Button
    Friend WithEvents CancelShare As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ShareName As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
