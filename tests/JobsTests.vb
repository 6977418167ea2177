''' <summary>
''' Drives the main form on the test's own thread and checks what it shows or writes to disk.
''' Messages uses a timer to read and close each message box, so blocking dialogs hand back control,
''' and WaitFor polls a condition for up to about a minute. ClickMenu picks menu entries by
''' position, and private fields and methods are reached by reflection. Some tests change
''' process-wide state: PATH is prepended to, and the converter file is renamed and then restored.
''' </summary>
Public Class JobsTests
	
	' xunit's AppDomain under Mono has a base directory without the trailing "/" that the program's own start has.
	Shared Sub New()
		' The converter path below joins its file name straight onto BaseDirectory, so it relies
		' on this slash.
		CType(GetType(AppDomain).GetProperty("SetupInformationNoCopy", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(AppDomain.CurrentDomain), AppDomainSetup).ApplicationBase &= "/"
	End Sub
	
	' Runs the action on this thread, closing each message box that it shows; returns their texts.
	Private Shared Function Messages(action As Action) As List(Of String)
		Dim texts As New List(Of String)
		' A Windows Forms timer ticks on this thread's message loop, so it fires only while the
		' action pumps messages, as a modal message box does.
		Dim timer As New System.Windows.Forms.Timer()
		timer.Interval = 200
		AddHandler timer.Tick, Sub()
			' The snapshot is needed because closing a form changes OpenForms while it is being
			' enumerated.
			For Each box As Form In Application.OpenForms.Cast(Of Form)().ToArray()
				If box.Visible AndAlso box.GetType().Name = "MessageBoxForm" Then
					' The text is read from a non-public field of the box's form type.
					texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
					box.Close()
				End If
			Next
		End Sub
		timer.Start()
		Try
			action()
		Finally
			' Disposing in Finally stops the timer even when the action throws, which the
			' missing-converter check expects.
			timer.Dispose()
		End Try
		Return texts
	End Function
	
	Private Shared Sub ClickMenu(form As MainForm, menu As Integer, item As Integer)
		' Menu and item are zero-based positions, so menu 1, item 0 is the Slovak About entry.
		CType(form.MainMenuStrip.Items(menu), ToolStripMenuItem).DropDownItems(item).PerformClick()
	End Sub
	
	Private Shared Function WaitFor(test As Func(Of Boolean)) As Boolean
		' 600 tries at 100 ms each allow about 60 seconds before False is returned.
		For i As Integer = 1 To 600
			If test() Then Return True
			Thread.Sleep(100)
		Next
		Return False
	End Function
	
	<Fact>
	Public Sub StartShowsMainWindowWithBothMenus()
		' The real entry point runs with no arguments on its own thread, so its message loop does
		' not block the test.
		Dim program As New Thread(Sub() GetType(MainForm).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}}))
		program.Start()
		Dim main As Form = Nothing
		Assert.True(WaitFor(Function()
			main = Application.OpenForms.OfType(Of MainForm)().FirstOrDefault()
			Return main IsNot Nothing
		End Function))
		Assert.Equal("Simple edit", main.Text)
		Assert.Equal({"Vykonať(Process)", "O programe(About)"}, main.MainMenuStrip.Items.Cast(Of ToolStripItem)().Select(Function(m) m.Text))
		' Invoke is needed because the form belongs to the program's thread.
		main.Invoke(Sub() main.Close())
		Assert.True(program.Join(10000))
	End Sub
	
	<Fact>
	Public Sub AboutSlovakShowsSlovakText()
		Dim texts = Messages(Sub() ClickMenu(New MainForm(), 1, 0))
		Assert.StartsWith("Nápad na tento program patrí", Assert.Single(texts))
	End Sub
	
	<Fact>
	Public Sub AboutEnglishShowsEnglishText()
		Dim texts = Messages(Sub() ClickMenu(New MainForm(), 1, 1))
		Assert.StartsWith("The idea of this program belongs", Assert.Single(texts))
	End Sub
	
	<Fact>
	Public Sub OpenHtmlEditorStartsFirefoxPortableOnIndexHtml()
		' A firefox-esr of the test's own, first on PATH, records the page that FirefoxPortable.exe hands on.
		Dim bin As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "simpledit-" & Guid.NewGuid().ToString())).FullName
		Dim page As String = Path.Combine(bin, "page")
		File.WriteAllText(Path.Combine(bin, "firefox-esr"), "#!/bin/sh" & vbLf & "echo ""$1"" > """ & page & """" & vbLf)
		Process.Start("chmod", "+x """ & Path.Combine(bin, "firefox-esr") & """").WaitForExit()
		' The script's folder goes first on PATH, so it is found before any other executable of
		' that name.
		Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
		ClickMenu(New MainForm(), 0, 0)
		' Waiting for the trailing newline ensures the script's write has finished before the file
		' is read.
		Assert.True(WaitFor(Function() File.Exists(page) AndAlso File.ReadAllText(page).EndsWith(vbLf)))
		Dim opened As String = File.ReadAllText(page).Trim()
		Assert.Equal(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "index.html"), opened)
		Assert.True(File.Exists(opened))
	End Sub
	
	<Fact>
	Public Sub ConvertHtmlToPdfWritesPdfBesideTheFile()
		Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "simpledit pdf " & Guid.NewGuid().ToString())).FullName
		Dim html As String = Path.Combine(folder, "b.html")
		File.WriteAllText(html, "<h1>Ahoj</h1>")
		Dim form As New MainForm()
		Dim dialog = CType(GetType(MainForm).GetField("openFileDialog1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), OpenFileDialog)
		dialog.FileName = html
		' Calling the protected OnFileOk acts as if the user accepted the dialog, without ever
		' showing it.
		Dim fileOk As Action = Sub() GetType(FileDialog).GetMethod("OnFileOk", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dialog, New Object() {New System.ComponentModel.CancelEventArgs()})
		Dim texts = Messages(fileOk)
		Assert.Equal(2, texts.Count)
		Assert.EndsWith(html, texts(0))
		Dim pdf As String = html & ".pdf"
		' %%EOF ends a PDF, so its presence means the file is fully written.
		Assert.True(WaitFor(Function() File.Exists(pdf) AndAlso File.ReadAllText(pdf).Contains("%%EOF")))
		Assert.StartsWith("%PDF", File.ReadAllText(pdf))
		' With the converter missing the conversion fails, and the chosen file is closed all the same.
		Dim converter As String = AppDomain.CurrentDomain.BaseDirectory & "wkhtmltopdf.exe"
		File.Move(converter, converter & ".off")
		Try
			' The failure surfaces wrapped in TargetInvocationException because OnFileOk is
			' invoked by reflection.
			Assert.Throws(Of TargetInvocationException)(Sub() Messages(fileOk))
		Finally
			File.Move(converter & ".off", converter)
		End Try
		' Opening with FileShare.None throws if the program still holds the HTML file open.
		File.Open(html, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close()
	End Sub
End Class
