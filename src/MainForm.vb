''' <summary>
''' A Windows form whose menu handlers either open index.html in FirefoxPortable.exe or convert a
''' chosen HTML file to PDF, with both programs taken from the application directory. The convert
''' menu item only shows OpenFileDialog1, and its FileOk handler does the work. That handler runs
''' wkhtmltopdf.exe and then opens the folder that holds the chosen file. The two about items show
''' the same message, one in Slovak and one in English.
''' </summary>
Public Class MainForm
	
	Public Sub New()
		Me.InitializeComponent()
	End Sub
	
	Sub OtvorHTMLEditorOpenHTMLEditorToolStripMenuItemClick(sender As Object, e As EventArgs)
		Dim adresarbinky As String = System.AppDomain.CurrentDomain.BaseDirectory
		Dim relativeadresk As String = System.AppDomain.CurrentDomain.BaseDirectory
		adresarbinky = adresarbinky & "\FirefoxPortable.exe"
		' Both paths are quoted so that spaces in them survive. Shell returns without waiting for
		' the browser.
		Shell("""" & adresarbinky & """ """ & relativeadresk & "\index.html""")
	End Sub
	Sub KonvertujHTMLDoPDFConvertHTMLToPDFToolStripMenuItemClick(sender As Object, e As EventArgs)
		OpenFileDialog1.Title = "Zvolte HTML subor (Please Select a HTML File)"
		OpenFileDialog1.InitialDirectory = "C:\temp"
		OpenFileDialog1.ShowDialog()
	End Sub
	Sub OProgrameToolStripMenuItemClick(sender As Object, e As EventArgs)
		MessageBox.Show("Nápad na tento program patrí Ing. Jane Novákovej,ak ste program využili pre poplatky ju kontaktujte na jana.novakova@mail.example alebo kontakt.novak@mail.example")
	End Sub
	Sub AboutProgramToolStripMenuItemClick(sender As Object, e As EventArgs)
		MessageBox.Show("The idea of this program belongs to Ing. Jana Novák,if you used the program, for the fees please contact jana.novakova@mail.example or kontakt.novak@mail.example")
	End Sub
	Sub OpenFileDialog1FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs)
		 Dim myStream As System.IO.Stream			
         Dim myFilePDF As String
		 Dim myfileHTML As String
         Dim cmd As String
         myStream = OpenFileDialog1.OpenFile()
         Try
			' The PDF gets ".pdf" appended to the full name, so C:\temp\a.html becomes
			' C:\temp\a.html.pdf.
			myFilePDF = OpenFileDialog1.FileName & ".pdf"
			myfileHTML = OpenFileDialog1.FileName
			MessageBox.Show("V tomto umiestnení sa pokúsim vytvoriť výsledné PDF: " & myfileHTML)
			cmd = """" & AppDomain.CurrentDomain.BaseDirectory & "wkhtmltopdf.exe"" """ & myfileHTML & """ """ & myFilePDF & """"
			MessageBox.Show("Spúšťam príkaz: " & cmd)
			
			' Shell does not wait here, so the folder can open before the PDF exists.
			Shell(cmd)
	
			Dim subor() As String
			Dim slovo As String
			subor = myfileHTML.Split("\"c)
			Dim j As Integer
			j = 0
			' This loop counts the path segments. For example, C:\temp\a.html splits into 3, so j
			' is 3.
			For Each slovo In subor
				j = j + 1
			Next
			Dim i As Integer
			i =0
			Dim subor2 As String = ""
			Dim slovo2 As String
			For Each slovo2 In subor
				subor2 = subor2 & slovo2 & "\"
				i = i + 1
				' Once i reaches j-1, here 2, subor2 holds "C:\temp\", and Process.Start opens
				' that folder. A name with no backslash gives j=1, so nothing opens.
				If i = j - 1 Then
					System.Diagnostics.Process.Start(subor2)
				End If 
			Next 
			
         Finally
            ' This runs even if Shell throws, so the stream opened by OpenFile is still closed.
            If myStream IsNot Nothing Then
                myStream.Close()
            End If
         End Try
		
	End Sub
End Class
