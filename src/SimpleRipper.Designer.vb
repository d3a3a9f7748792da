<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SimpleRipper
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.genreSelect = New System.Windows.Forms.Button
        Me.genreList = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ClipboardPaste = New System.Windows.Forms.Button
        Me.StreamName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.BrowseCatalog = New System.Windows.Forms.Button
        Me.RadioCatalog = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.SaveBrowse = New System.Windows.Forms.Button
        Me.SavePath = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.StartRecording = New System.Windows.Forms.Button
        Me.SaveDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.FindSR = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Black
        Me.GroupBox1.Controls.Add(Me.genreSelect)
        Me.GroupBox1.Controls.Add(Me.genreList)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.ClipboardPaste)
        Me.GroupBox1.Controls.Add(Me.StreamName)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.BrowseCatalog)
        Me.GroupBox1.Controls.Add(Me.RadioCatalog)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Orange
        Me.GroupBox1.Location = New System.Drawing.Point(9, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(264, 169)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Step 1: Pick Your Music"
        '
        'genreSelect
        '
        Me.genreSelect.BackColor = System.Drawing.Color.DarkGray
        Me.genreSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.genreSelect.ForeColor = System.Drawing.Color.Black
        Me.genreSelect.Location = New System.Drawing.Point(203, 19)
        Me.genreSelect.Name = "genreSelect"
        Me.genreSelect.Size = New System.Drawing.Size(51, 37)
        Me.genreSelect.TabIndex = 9
        Me.genreSelect.Text = "Select"
        Me.genreSelect.UseVisualStyleBackColor = False
        '
        'genreList
        '
        Me.genreList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.genreList.FormattingEnabled = True
        Me.genreList.Location = New System.Drawing.Point(83, 25)
        Me.genreList.Name = "genreList"
        Me.genreList.Size = New System.Drawing.Size(108, 21)
        Me.genreList.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Pick a Genre:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(41, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(180, 17)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "- OR find music online -"
        '
        'ClipboardPaste
        '
        Me.ClipboardPaste.BackColor = System.Drawing.Color.DarkGray
        Me.ClipboardPaste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClipboardPaste.ForeColor = System.Drawing.Color.Black
        Me.ClipboardPaste.Location = New System.Drawing.Point(196, 123)
        Me.ClipboardPaste.Name = "ClipboardPaste"
        Me.ClipboardPaste.Size = New System.Drawing.Size(62, 40)
        Me.ClipboardPaste.TabIndex = 5
        Me.ClipboardPaste.Text = "Clipboard Paste"
        Me.ClipboardPaste.UseVisualStyleBackColor = False
        '
        'StreamName
        '
        Me.StreamName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StreamName.Location = New System.Drawing.Point(9, 133)
        Me.StreamName.Name = "StreamName"
        Me.StreamName.Size = New System.Drawing.Size(182, 20)
        Me.StreamName.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(174, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Stream URL (Can be copy/pasted):"
        '
        'BrowseCatalog
        '
        Me.BrowseCatalog.BackColor = System.Drawing.Color.DarkGray
        Me.BrowseCatalog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrowseCatalog.ForeColor = System.Drawing.Color.Black
        Me.BrowseCatalog.Location = New System.Drawing.Point(203, 79)
        Me.BrowseCatalog.Name = "BrowseCatalog"
        Me.BrowseCatalog.Size = New System.Drawing.Size(51, 38)
        Me.BrowseCatalog.TabIndex = 2
        Me.BrowseCatalog.Text = "Find Music"
        Me.BrowseCatalog.UseVisualStyleBackColor = False
        '
        'RadioCatalog
        '
        Me.RadioCatalog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioCatalog.FormattingEnabled = True
        Me.RadioCatalog.Location = New System.Drawing.Point(83, 88)
        Me.RadioCatalog.Name = "RadioCatalog"
        Me.RadioCatalog.Size = New System.Drawing.Size(108, 21)
        Me.RadioCatalog.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 91)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Music Catalog:"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Black
        Me.GroupBox2.Controls.Add(Me.SaveBrowse)
        Me.GroupBox2.Controls.Add(Me.SavePath)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox2.Location = New System.Drawing.Point(9, 182)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(264, 52)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Step 2: Where to Save Music?"
        '
        'SaveBrowse
        '
        Me.SaveBrowse.BackColor = System.Drawing.Color.DarkGray
        Me.SaveBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveBrowse.ForeColor = System.Drawing.Color.Black
        Me.SaveBrowse.Location = New System.Drawing.Point(203, 20)
        Me.SaveBrowse.Name = "SaveBrowse"
        Me.SaveBrowse.Size = New System.Drawing.Size(51, 22)
        Me.SaveBrowse.TabIndex = 1
        Me.SaveBrowse.Text = "Browse"
        Me.SaveBrowse.UseVisualStyleBackColor = False
        '
        'SavePath
        '
        Me.SavePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SavePath.Location = New System.Drawing.Point(7, 22)
        Me.SavePath.Name = "SavePath"
        Me.SavePath.Size = New System.Drawing.Size(184, 20)
        Me.SavePath.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Black
        Me.GroupBox3.Controls.Add(Me.StartRecording)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Lime
        Me.GroupBox3.Location = New System.Drawing.Point(9, 241)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(264, 58)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Step 3: Start Recording!"
        '
        'StartRecording
        '
        Me.StartRecording.BackColor = System.Drawing.Color.DarkGray
        Me.StartRecording.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartRecording.ForeColor = System.Drawing.Color.Black
        Me.StartRecording.Location = New System.Drawing.Point(77, 22)
        Me.StartRecording.Name = "StartRecording"
        Me.StartRecording.Size = New System.Drawing.Size(114, 30)
        Me.StartRecording.TabIndex = 0
        Me.StartRecording.Text = "Let's Go!"
        Me.StartRecording.UseVisualStyleBackColor = False
        '
        'FindSR
        '
        Me.FindSR.FileName = "streamripper.exe"
        Me.FindSR.Filter = "StreamRipper|streamripper.exe"
        '
        'SimpleRipper
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(284, 306)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "SimpleRipper"
        Me.Text = "Simple Ripper v1.6"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BrowseCatalog As System.Windows.Forms.Button
    Friend WithEvents RadioCatalog As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents StreamName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents SaveBrowse As System.Windows.Forms.Button
    Friend WithEvents SavePath As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents StartRecording As System.Windows.Forms.Button
    Friend WithEvents SaveDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ClipboardPaste As System.Windows.Forms.Button
    Friend WithEvents FindSR As System.Windows.Forms.OpenFileDialog
    Friend WithEvents genreSelect As System.Windows.Forms.Button
    Friend WithEvents genreList As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
