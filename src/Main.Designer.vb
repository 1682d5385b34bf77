<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.shares = New System.Windows.Forms.ListView
        Me.AddShare = New System.Windows.Forms.Button
        Me.maps = New System.Windows.Forms.ListView
        Me.RemShare = New System.Windows.Forms.Button
        Me.Map = New System.Windows.Forms.Button
        Me.Unmap = New System.Windows.Forms.Button
        Me.OpenFolder = New System.Windows.Forms.Button
        Me.OpenLocation = New System.Windows.Forms.Button
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(684, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'shares
        '
        Me.shares.FullRowSelect = True
        Me.shares.Location = New System.Drawing.Point(12, 35)
        Me.shares.MultiSelect = False
        Me.shares.Name = "shares"
        Me.shares.Size = New System.Drawing.Size(509, 149)
        Me.shares.TabIndex = 1
        Me.shares.UseCompatibleStateImageBehavior = False
        '
        'AddShare
        '
        Me.AddShare.Location = New System.Drawing.Point(550, 35)
        Me.AddShare.Name = "AddShare"
        Me.AddShare.Size = New System.Drawing.Size(109, 23)
        Me.AddShare.TabIndex = 2
        Me.AddShare.Text = "Add Share"
        Me.AddShare.UseVisualStyleBackColor = True
        '
        'maps
        '
        Me.maps.FullRowSelect = True
        Me.maps.Location = New System.Drawing.Point(12, 218)
        Me.maps.MultiSelect = False
        Me.maps.Name = "maps"
        Me.maps.Size = New System.Drawing.Size(509, 148)
        Me.maps.TabIndex = 3
        Me.maps.UseCompatibleStateImageBehavior = False
        '
        'RemShare
        '
        Me.RemShare.Location = New System.Drawing.Point(550, 65)
        Me.RemShare.Name = "RemShare"
        Me.RemShare.Size = New System.Drawing.Size(109, 23)
        Me.RemShare.TabIndex = 4
        Me.RemShare.Text = "Remove Share"
        Me.RemShare.UseVisualStyleBackColor = True
        '
        'Map
        '
        Me.Map.Location = New System.Drawing.Point(550, 218)
        Me.Map.Name = "Map"
        Me.Map.Size = New System.Drawing.Size(109, 23)
        Me.Map.TabIndex = 5
        Me.Map.Text = "Map Drive"
        Me.Map.UseVisualStyleBackColor = True
        '
        'Unmap
        '
        Me.Unmap.Location = New System.Drawing.Point(550, 248)
        Me.Unmap.Name = "Unmap"
        Me.Unmap.Size = New System.Drawing.Size(109, 23)
        Me.Unmap.TabIndex = 6
        Me.Unmap.Text = "Unmap Drive"
        Me.Unmap.UseVisualStyleBackColor = True
        '
        'OpenFolder
        '
        Me.OpenFolder.Location = New System.Drawing.Point(550, 94)
        Me.OpenFolder.Name = "OpenFolder"
        Me.OpenFolder.Size = New System.Drawing.Size(109, 23)
        Me.OpenFolder.TabIndex = 7
        Me.OpenFolder.Text = "Open Folder"
        Me.OpenFolder.UseVisualStyleBackColor = True
        '
        'OpenLocation
        '
        Me.OpenLocation.Location = New System.Drawing.Point(550, 277)
        Me.OpenLocation.Name = "OpenLocation"
        Me.OpenLocation.Size = New System.Drawing.Size(109, 23)
        Me.OpenLocation.TabIndex = 8
        Me.OpenLocation.Text = "Open Location"
        Me.OpenLocation.UseVisualStyleBackColor = True
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 378)
        Me.Controls.Add(Me.OpenLocation)
        Me.Controls.Add(Me.OpenFolder)
        Me.Controls.Add(Me.Unmap)
        Me.Controls.Add(Me.Map)
        Me.Controls.Add(Me.RemShare)
        Me.Controls.Add(Me.maps)
        Me.Controls.Add(Me.AddShare)
        Me.Controls.Add(Me.shares)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Main"
        Me.Text = "Share Manager"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents shares As System.Windows.Forms.ListView
    Friend WithEvents AddShare As System.Windows.Forms.Button
    Friend WithEvents maps As System.Windows.Forms.ListView
    Friend WithEvents RemShare As System.Windows.Forms.Button
    Friend WithEvents Map As System.Windows.Forms.Button
    Friend WithEvents Unmap As System.Windows.Forms.Button
    Friend WithEvents OpenFolder As System.Windows.Forms.Button
    Friend WithEvents OpenLocation As System.Windows.Forms.Button

End Class
