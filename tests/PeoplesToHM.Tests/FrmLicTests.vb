Imports System.IO
Imports System.Reflection

''' <summary>
''' xUnit builds a fresh instance for each test and calls Dispose afterwards, which closes the form
''' and removes Custom.ini.
''' </summary>
Public Class FrmLicTests
    Implements IDisposable
    ''' <summary>
    ''' The form's files are placed in the startup folder, so the tests write and read them there.
    ''' </summary>
    Private ReadOnly dir As String = Application.StartupPath
    Private f As frmLic
    ''' <summary>
    ''' Holds the exception raised while the form loads, or Nothing if loading succeeded.
    ''' </summary>
    Private startError As Exception

    'opens the licence window as the program does: its load error reaches Application.ThreadException, which My.Application reports
    Private Sub Start()
        Dim h As Threading.ThreadExceptionEventHandler = Sub(o, e) startError = e.Exception
        AddHandler Application.ThreadException, h
        f = New frmLic
        f.Show()
        ' Removing the handler right after Show limits the capture to load errors, so later errors
        ' are not swallowed into startError.
        RemoveHandler Application.ThreadException, h
    End Sub

    'runs act and accepts each dialog it opens, with fileName in a file dialog's name box; returns the dialogs' titles and messages
    Private Function Answer(ByVal act As Action, Optional ByVal fileName As String = Nothing) As String
        Dim seen As String = String.Empty
        ' A WinForms timer ticks on the UI thread while the dialog's own message loop runs, so it
        ' can act on the dialog that act is blocked on.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim d As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                               ' The newest open form is taken as the dialog; a non-modal form, or
                               ' one already closing, is skipped, so each dialog is answered once.
                               If Not d.Modal OrElse d.DialogResult <> DialogResult.None Then Exit Sub
                               ' If d has no msgbox_text field, the ?. operator yields Nothing and
                               ' only the title is recorded.
                               seen &= d.Text & ": " & d.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(d) & vbLf
                               For Each c In d.Controls.OfType(Of ComboBox).Where(Function(x) x.DropDownStyle = ComboBoxStyle.DropDown)
                                   c.Text = fileName
                               Next
                               d.AcceptButton.PerformClick()
                           End Sub
        t.Start()
        act()
        ' Disposing stops the timer so it cannot answer dialogs opened by later steps.
        t.Dispose()
        Return seen
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
        ' File.Delete does nothing when the file is absent, so this is harmless for tests that
        ' never wrote Custom.ini.
        File.Delete(Path.Combine(dir, "Custom.ini"))
    End Sub

    <Theory, InlineData(False), InlineData(True)>
    Public Sub Start_SetsVersionAndLicenceThenStopsAtSoftwareCode(ByVal custom As Boolean)
        ' An empty Custom.ini is enough to turn off demo mode and hide lblInfo, as the assertions
        ' below check.
        If custom Then File.WriteAllText(Path.Combine(dir, "Custom.ini"), "")
        Start()
        Assert.Equal(Not custom, G.demo)
        Assert.Equal(Not custom, f.lblInfo.Visible)
        Assert.Equal("TransCrypt", G.al.SoftwareName)
        Assert.Equal("1.4.x.x", G.al.SoftwareVersion)
        Assert.Equal(5, G.al.TrialLength)
        ' Loading is expected to stop with OverflowException before the software code is set,
        ' leaving SoftwareCode Nothing while the form is still shown.
        Assert.IsType(Of OverflowException)(startError)
        Assert.Null(G.al.SoftwareCode)
        Assert.True(f.Visible)
    End Sub

    <Fact>
    Public Sub Copy_PutsInstallationCodeOnClipboard()
        Start()
        f.txtReqCodeGen.Text = "CODE-COPY"
        f.cmdCopy.PerformClick()
        Assert.Equal("CODE-COPY", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub Paste_FillsKeyButRefusesInstallationCode()
        Start()
        Clipboard.SetText("KEY-1")
        f.cmdPaste.PerformClick()
        Assert.Equal("KEY-1", f.txtLibKeyIn.Text)
        f.txtReqCodeGen.Text = "CODE-1"
        Clipboard.SetText("CODE-1")
        ' Pasting text equal to the shown installation code brings up a message instead of filling
        ' the key, which stays unchanged.
        Assert.Contains("require different information", Answer(AddressOf f.cmdPaste.PerformClick))
        Assert.Equal("KEY-1", f.txtLibKeyIn.Text)
    End Sub

    <Fact>
    Public Sub RegisterButton_EnabledOnlyForNonBlankKey()
        Start()
        f.txtLibKeyIn.Text = "KEY"
        Assert.True(f.cmdRegister.Enabled)
        ' Whitespace-only text counts as blank and disables the button.
        f.txtLibKeyIn.Text = "   "
        Assert.False(f.cmdRegister.Enabled)
    End Sub

    <Fact>
    Public Sub Register_RefusesEmptyNameThenInvalidKey()
        Start()
        f.txtLibKeyIn.Text = "KEY"
        Assert.Contains("You have to type your name first", Answer(AddressOf f.cmdRegister.PerformClick))
        f.txtUserName.Text = "Alice"
        ' With a name present, the click reaches registration, which the stub refuses, and the
        ' form shows its invalid-key message.
        Assert.Contains("The key you entered is invalid", Answer(AddressOf f.cmdRegister.PerformClick))
    End Sub

    <Fact>
    Public Sub SaveRequest_WritesNameAndCodeButRefusesEmptyName()
        Dim file As String = Path.Combine(dir, "Licence_Request_Code_file.txt")
        IO.File.Delete(file)
        Start()
        f.txtReqCodeGen.Text = "CODE-1"
        Assert.Contains("You have to type your name first", Answer(AddressOf f.btnSaveLic.PerformClick))
        Assert.False(IO.File.Exists(file))
        f.txtUserName.Text = "Alice"
        ' Setting SelectedPath makes the accepted folder dialog return the test folder, so the
        ' file lands where it is read back.
        f.fbd1.SelectedPath = dir
        Assert.Contains("saved successfully", Answer(AddressOf f.btnSaveLic.PerformClick))
        ' The file holds the name and the code joined by a hyphen, with no trailing newline.
        Assert.Equal("Alice-CODE-1", IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub OpenKey_ReadsKeyFromFile()
        Dim file As String = Path.Combine(dir, "key.txt")
        IO.File.WriteAllText(file, "KEY-FROM-FILE")
        Start()
        f.ofd1.InitialDirectory = dir
        ' Answer types the full path into the open dialog's name box and accepts it.
        Answer(AddressOf f.btnOpenLic.PerformClick, file)
        Assert.Equal("KEY-FROM-FILE", f.txtLibKeyIn.Text)
    End Sub

    <Fact>
    Public Sub F1_DecodesUsageLog()
        Dim records() As String = {"16/12/2026 06:00:00", "17/12/2026 07:30:00"}
        IO.File.Delete(Path.Combine(dir, "licence.ini"))
        Dim fn As Integer = FreeFile()
        ' Random mode with record length 25 stores each entry as a fixed-size record, numbered
        ' from 1.
        FileOpen(fn, Path.Combine(dir, "licence.ini"), OpenMode.Random, , , 25)
        For i As Integer = 0 To records.Length - 1
            ' Each character is shifted up by 25 before it is stored, so F1 must shift back to
            ' recover the text; for example "1" (code 49) is stored as "J" (code 74).
            FilePut(fn, String.Concat(records(i).Select(Function(c) Chr(Asc(c) + 25))), i + 1)
        Next
        FileClose(fn)
        Start()
        ' OnKeyDown is protected, so it is invoked by reflection to simulate F1 on the code box
        ' without a real keystroke.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.txtReqCodeGen, {New KeyEventArgs(Keys.F1)})
        ' The decoded file must hold each record on its own line, in record order.
        Assert.Equal(records, IO.File.ReadAllLines(Path.Combine(dir, "licencedec.txt")))
    End Sub

    <Fact>
    Public Sub Enc_JoinsHexOfCodesTimesEleven()
        ' The form is built but never shown, because Enc needs no loaded state.
        f = New frmLic
        ' "A" is 65 and 65 × 11 = 715 = 0x2CB; "B" is 66 and 66 × 11 = 726 = 0x2D6; the hex values
        ' are joined with a dot.
        Assert.Equal("2CB.2D6", f.Enc("AB"))
    End Sub
End Class
