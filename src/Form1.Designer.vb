<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ZamknijToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TrybToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ŁatwyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrudnyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZamknijToolStripMenuItem, Me.StartToolStripMenuItem, Me.TrybToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(788, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ZamknijToolStripMenuItem
        '
        Me.ZamknijToolStripMenuItem.Name = "ZamknijToolStripMenuItem"
        Me.ZamknijToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.ZamknijToolStripMenuItem.Text = "Zamknij"
        '
        'StartToolStripMenuItem
        '
        Me.StartToolStripMenuItem.Name = "StartToolStripMenuItem"
        Me.StartToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.StartToolStripMenuItem.Text = "Start"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 29)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "WYNIK"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(33, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 33)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "500"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Blue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(12, 42)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(142, 105)
        Me.Panel1.TabIndex = 4
        '
        'TrybToolStripMenuItem
        '
        Me.TrybToolStripMenuItem.CheckOnClick = True
        Me.TrybToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ŁatwyToolStripMenuItem, Me.TrudnyToolStripMenuItem})
        Me.TrybToolStripMenuItem.Name = "TrybToolStripMenuItem"
        Me.TrybToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.TrybToolStripMenuItem.Text = "Tryb gry"
        '
        'ŁatwyToolStripMenuItem
        '
        Me.ŁatwyToolStripMenuItem.CheckOnClick = True
        Me.ŁatwyToolStripMenuItem.Name = "ŁatwyToolStripMenuItem"
        Me.ŁatwyToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ŁatwyToolStripMenuItem.Text = "Łatwy"
        '
        'TrudnyToolStripMenuItem
        '
        Me.TrudnyToolStripMenuItem.Checked = True
        Me.TrudnyToolStripMenuItem.CheckOnClick = True
        Me.TrudnyToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TrudnyToolStripMenuItem.Name = "TrudnyToolStripMenuItem"
        Me.TrudnyToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.TrudnyToolStripMenuItem.Text = "Trudny"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.ClientSize = New System.Drawing.Size(788, 578)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "PORTOMEMO                             Autor: Jan Kowalski"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ZamknijToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TrybToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ŁatwyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrudnyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
