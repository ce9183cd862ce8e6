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
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TV1 = New System.Windows.Forms.TreeView()
        Me.ThemeButton = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabCATALOGUE = New System.Windows.Forms.TabPage()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.tabCART = New System.Windows.Forms.TabPage()
        Me.DGV3 = New System.Windows.Forms.DataGridView()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.StartUpLabel = New System.Windows.Forms.Label()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabCATALOGUE.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCART.SuspendLayout()
        CType(Me.DGV3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TV1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ThemeButton)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.StartUpLabel)
        Me.SplitContainer1.Size = New System.Drawing.Size(784, 461)
        Me.SplitContainer1.SplitterDistance = 220
        Me.SplitContainer1.TabIndex = 0
        '
        'TV1
        '
        Me.TV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TV1.Name = "TV1"
        Me.TV1.TabIndex = 0
        '
        'ThemeButton
        '
        Me.ThemeButton.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ThemeButton.Name = "ThemeButton"
        Me.ThemeButton.Size = New System.Drawing.Size(220, 30)
        Me.ThemeButton.TabIndex = 1
        Me.ThemeButton.Text = "Light / Dark theme"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabCATALOGUE)
        Me.TabControl1.Controls.Add(Me.tabCART)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.TabIndex = 1
        '
        'tabCATALOGUE
        '
        Me.tabCATALOGUE.Controls.Add(Me.DGV1)
        Me.tabCATALOGUE.Name = "tabCATALOGUE"
        Me.tabCATALOGUE.TabIndex = 0
        Me.tabCATALOGUE.Text = "Catalogue"
        '
        'DGV1
        '
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Name = "DGV1"
        Me.DGV1.TabIndex = 0
        '
        'tabCART
        '
        Me.tabCART.Controls.Add(Me.DGV3)
        Me.tabCART.Controls.Add(Me.Splitter1)
        Me.tabCART.Controls.Add(Me.DGV2)
        Me.tabCART.Name = "tabCART"
        Me.tabCART.TabIndex = 1
        Me.tabCART.Text = "Cart"
        '
        'DGV3
        '
        Me.DGV3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV3.Name = "DGV3"
        Me.DGV3.TabIndex = 2
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.TabStop = False
        '
        'DGV2
        '
        Me.DGV2.Dock = System.Windows.Forms.DockStyle.Top
        Me.DGV2.Name = "DGV2"
        Me.DGV2.Size = New System.Drawing.Size(552, 180)
        Me.DGV2.TabIndex = 0
        '
        'StartUpLabel
        '
        Me.StartUpLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.StartUpLabel.Name = "StartUpLabel"
        Me.StartUpLabel.Size = New System.Drawing.Size(560, 40)
        Me.StartUpLabel.TabIndex = 0
        Me.StartUpLabel.Text = "Welcome to IxroNia"
        Me.StartUpLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(784, 461)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "Form1"
        Me.Text = "IxroNia"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tabCATALOGUE.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCART.ResumeLayout(False)
        CType(Me.DGV3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TV1 As System.Windows.Forms.TreeView
    Friend WithEvents ThemeButton As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabCATALOGUE As System.Windows.Forms.TabPage
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents tabCART As System.Windows.Forms.TabPage
    Friend WithEvents DGV3 As System.Windows.Forms.DataGridView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents StartUpLabel As System.Windows.Forms.Label

End Class
