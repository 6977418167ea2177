Partial Class MainForm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Designer variable used to keep track of non-visual components.
	''' </summary>
	Private components As System.ComponentModel.IContainer
	
	''' <summary>
	''' Disposes resources used by the form.
	''' </summary>
	''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	''' <summary>
	''' This method is required for Windows Forms designer support.
	''' Do not change the method contents inside the source code editor. The Forms designer might
	''' not be able to load this method if it was changed manually.
	''' </summary>
	Private Sub InitializeComponent()
		Me.label1 = New System.Windows.Forms.Label()
		Me.label2 = New System.Windows.Forms.Label()
		Me.menuStrip1 = New System.Windows.Forms.MenuStrip()
		Me.vykonaťProcessToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.otvorHTMLEditorOpenHTMLEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.konvertujHTMLDoPDFConvertHTMLToPDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.oProgrameAboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.oProgrameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.aboutProgramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.openFileDialog1 = New System.Windows.Forms.OpenFileDialog()
		Me.menuStrip1.SuspendLayout
		Me.SuspendLayout
		' 
		' label1
		' 
		Me.label1.Location = New System.Drawing.Point(13, 42)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(303, 23)
		Me.label1.TabIndex = 0
		Me.label1.Text = "Program converts HTML to PDF"
		' 
		' label2
		' 
		Me.label2.Location = New System.Drawing.Point(13, 69)
		Me.label2.Name = "label2"
		Me.label2.Size = New System.Drawing.Size(303, 23)
		Me.label2.TabIndex = 1
		Me.label2.Text = "Program konvertuje HTML do PDF"
		' 
		' menuStrip1
		' 
		Me.menuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.vykonaťProcessToolStripMenuItem, Me.oProgrameAboutToolStripMenuItem})
		Me.menuStrip1.Location = New System.Drawing.Point(0, 0)
		Me.menuStrip1.Name = "menuStrip1"
		Me.menuStrip1.Size = New System.Drawing.Size(328, 24)
		Me.menuStrip1.TabIndex = 2
		Me.menuStrip1.Text = "menuStrip1"
		' 
		' vykonaťProcessToolStripMenuItem
		' 
		Me.vykonaťProcessToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.otvorHTMLEditorOpenHTMLEditorToolStripMenuItem, Me.konvertujHTMLDoPDFConvertHTMLToPDFToolStripMenuItem})
		Me.vykonaťProcessToolStripMenuItem.Name = "vykonaťProcessToolStripMenuItem"
		Me.vykonaťProcessToolStripMenuItem.Size = New System.Drawing.Size(104, 20)
		Me.vykonaťProcessToolStripMenuItem.Text = "Vykonať(Process)"
		' 
		' otvorHTMLEditorOpenHTMLEditorToolStripMenuItem
		' 
		Me.otvorHTMLEditorOpenHTMLEditorToolStripMenuItem.Name = "otvorHTMLEditorOpenHTMLEditorToolStripMenuItem"
		Me.otvorHTMLEditorOpenHTMLEditorToolStripMenuItem.Size = New System.Drawing.Size(309, 22)
		Me.otvorHTMLEditorOpenHTMLEditorToolStripMenuItem.Text = "Otvor HTML editor(Open HTML editor)"
		AddHandler Me.otvorHTMLEditorOpenHTMLEditorToolStripMenuItem.Click, AddressOf Me.OtvorHTMLEditorOpenHTMLEditorToolStripMenuItemClick
		' 
		' konvertujHTMLDoPDFConvertHTMLToPDFToolStripMenuItem
		' 
		Me.konvertujHTMLDoPDFConvertHTMLToPDFToolStripMenuItem.Name = "konvertujHTMLDoPDFConvertHTMLToPDFToolStripMenuItem"
		Me.konvertujHTMLDoPDFConvertHTMLToPDFToolStripMenuItem.Size = New System.Drawing.Size(309, 22)
		Me.konvertujHTMLDoPDFConvertHTMLToPDFToolStripMenuItem.Text = "Konvertuj HTML do PDF(Convert HTML to PDF)"
		AddHandler Me.konvertujHTMLDoPDFConvertHTMLToPDFToolStripMenuItem.Click, AddressOf Me.KonvertujHTMLDoPDFConvertHTMLToPDFToolStripMenuItemClick
		' 
		' oProgrameAboutToolStripMenuItem
		' 
		Me.oProgrameAboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.oProgrameToolStripMenuItem, Me.aboutProgramToolStripMenuItem})
		Me.oProgrameAboutToolStripMenuItem.Name = "oProgrameAboutToolStripMenuItem"
		Me.oProgrameAboutToolStripMenuItem.Size = New System.Drawing.Size(113, 20)
		Me.oProgrameAboutToolStripMenuItem.Text = "O programe(About)"
		' 
		' oProgrameToolStripMenuItem
		' 
		Me.oProgrameToolStripMenuItem.Name = "oProgrameToolStripMenuItem"
		Me.oProgrameToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
		Me.oProgrameToolStripMenuItem.Text = "O programe"
		AddHandler Me.oProgrameToolStripMenuItem.Click, AddressOf Me.OProgrameToolStripMenuItemClick
		' 
		' aboutProgramToolStripMenuItem
		' 
		Me.aboutProgramToolStripMenuItem.Name = "aboutProgramToolStripMenuItem"
		Me.aboutProgramToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
		Me.aboutProgramToolStripMenuItem.Text = "About program"
		AddHandler Me.aboutProgramToolStripMenuItem.Click, AddressOf Me.AboutProgramToolStripMenuItemClick
		' 
		' openFileDialog1
		' 
		Me.openFileDialog1.FileName = "openFileDialog1"
		AddHandler Me.openFileDialog1.FileOk, AddressOf Me.OpenFileDialog1FileOk
		' 
		' MainForm
		' 
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6F, 13F)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(328, 140)
		Me.Controls.Add(Me.label2)
		Me.Controls.Add(Me.label1)
		Me.Controls.Add(Me.menuStrip1)
		Me.MainMenuStrip = Me.menuStrip1
		Me.MaximizeBox = false
		Me.Name = "MainForm"
		Me.Text = "Simple edit"
		Me.menuStrip1.ResumeLayout(false)
		Me.menuStrip1.PerformLayout
		Me.ResumeLayout(false)
		Me.PerformLayout
	End Sub
	Private openFileDialog1 As System.Windows.Forms.OpenFileDialog
	Private aboutProgramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private oProgrameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private oProgrameAboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private konvertujHTMLDoPDFConvertHTMLToPDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private otvorHTMLEditorOpenHTMLEditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private vykonaťProcessToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private menuStrip1 As System.Windows.Forms.MenuStrip
	Private label2 As System.Windows.Forms.Label
	Private label1 As System.Windows.Forms.Label
End Class
