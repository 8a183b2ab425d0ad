Imports System.IO
Public Class frmLic
    Private WithEvents ActiveLockEventSink As SECURELIC.ActiveLockEventNotifier
    Private actCode As String = "1257876448"
    Private RegCode As String
    Private demo As Boolean
    Private keyhandlingmet As String
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Private Sub frmLic_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'check demo or full version:
        If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath + "\Custom.ini") Then
            G.demo = False
        Else
            G.demo = True
        End If
        If G.demo = False Then lblInfo.Visible = False
        'set password
        Dim gg1 As New SECURELIC.Globals
        G.al = gg1.NewInstance
        With G.al
            .SoftwareName = "TransCrypt"
            .SoftwareVersion = "1.4.x.x"
            .SoftwarePassword = "SOFTWARE_PASSWORD"
            .LicenseKeyType = SECURELIC.IActiveLock.ALLicenseKeyTypes.alsShortKeyMD5
            .TrialType = SECURELIC.IActiveLock.ALTrialTypes.trialDays
            .TrialLength = 5
            Dim soft As String = Dec(actCode)
            .SoftwareCode = soft
            .LockType = SECURELIC.IActiveLock.ALLockTypes.lockNone
            .LicenseFileType = SECURELIC.IActiveLock.ALLicenseFileTypes.alsLicenseFilePlain
            .KeyStoreType = SECURELIC.IActiveLock.LicStoreType.alsFile
            keyhandlingmet = Application.StartupPath + "\keyhandling.dll"
            .KeyStorePath = keyhandlingmet
            ActiveLockEventSink = .EventNotifier
            .Init(Application.StartupPath, RegCode)
        End With

        'show policy and agreement if needed:
        If Not My.Settings.ConditionsShowed Then
            If My.Forms.Conditions.ShowDialog = Windows.Forms.DialogResult.OK Then
                'do nothing
            Else
                End
            End If
        End If
        My.Settings.ConditionsShowed = True 'they read it now so no need to show again

        Try 'try to acquire key
            'new in version 3:
            With G.al
                .Acquire(G.sMsg, G.sRemainingTrialDays, G.sRemainingTrialRuns, G.sTrialLength, G.sUsedDays, G.sExpirationDate, G.sRegisteredUser, G.sRegisteredLevel, G.sLicenseClass, G.sMaxCount, G.sLicenseFileType, Nothing)
            End With
            Dim exdate As Date = Convert.ToDateTime(G.sExpirationDate)

            If G.sRemainingTrialDays Is Nothing And exdate.Year < 2000 Then 'if trial run out and no new key is entered
                If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath + "\licence.ini") Then
                    System.IO.File.Delete(System.Windows.Forms.Application.StartupPath + "\licence.ini")
                End If
                If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath + "\licencedec.txt") Then
                    System.IO.File.Delete(System.Windows.Forms.Application.StartupPath + "\licencedec.txt")

                End If
                My.Forms.Registration.Show()
                Me.Close()
                Exit Sub
            Else
                backupver1licencetimer()
                If G.sRegisteredUser <> Nothing AndAlso G.sRegisteredUser <> "" Then txtUserName.Text = G.sRegisteredUser
                If G.sExpirationDate Is Nothing Then
                    If G.demo = True Then
                        MessageBox.Show("Licence is active. Trial days left: " + G.sRemainingTrialDays.ToString + vbNewLine + _
                                        "Please buy full version or contact developer for a licence key!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Licence is active. Trial days left: " + G.sRemainingTrialDays.ToString + vbNewLine + _
                                        "Please contact developer for a licence key!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    btnCntTrial.Text = "Continue with trial " + G.sRemainingTrialDays.ToString + " days left"
                    btnCntTrial.Enabled = True
                    txtReqCodeGen.Text = G.al.InstallationCode(Nothing, Nothing)
                Else
                    If G.demo = True Then
                        MessageBox.Show("Licence is valid until: " + G.sExpirationDate + vbNewLine + _
                                        "Please buy full version for all features or contact developer for a licence key!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Licence is valid until: " + G.sExpirationDate + vbNewLine + _
                                        "Please contact developer for a licence key!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    btnCntTrial.Text = "Continue with trial "
                    btnCntTrial.Enabled = True
                    txtReqCodeGen.Text = G.al.InstallationCode(Nothing, Nothing)
                End If
            End If
        Catch ex As Exception 'the program was not regged
            backupver1licencetimer()
            btnCntTrial.Text = "Start using trial program"
            Me.Text = "TransCrypt Activation Failed"
            txtReqCodeGen.Text = G.al.InstallationCode(Nothing, Nothing)
            If G.demo = True Then
                MessageBox.Show("Trial version is not active." + vbNewLine + _
                                      "Please buy full version or contact developer for a licence key!", "Activation failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                MessageBox.Show("Full version is not active." + vbNewLine + _
                                "Please contact developer for a licence key!", "Activation failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End Try
    End Sub
    Private Sub backupver1licencetimer()
        Try
            Dim fn11 As Short
            Dim str As String
            Dim i As Integer
            Dim seg As String
            str = Date.Now.ToString
            Dim scr1 As String = String.Empty

            'change the serial number
            For seg2 As Integer = 0 To str.Length - 1
                scr1 &= Chr(Asc(str.Substring(seg2, 1)) + 25)
            Next seg2
            str = scr1
            'save to file:
            fn11 = FreeFile()
            FileOpen(fn11, (System.Windows.Forms.Application.StartupPath & "\licence.ini"), OpenMode.Random, , , 25)
            i = 1
            Do While Not EOF(fn11)
                FileGet(fn11, seg, i)
                i = i + 1
            Loop
            FilePut(fn11, str, i)
            FileClose(fn11)
        Catch
        End Try
    End Sub
    Private Sub ActiveLockEventSink_ValidateValue(ByRef Value As String) Handles ActiveLockEventSink.ValidateValue
        Value = Encrypt(Value)
    End Sub
    Private Function Encrypt(ByRef strdata As String) As String
        Dim Data As String
        Dim i As Integer
        Dim endat As Integer
        Data = Nothing
        endat = Len(strdata)
        For i = 1 To endat
            Data = Data & (Asc(Mid(strdata, i, 1)) * 7)
        Next i
        Encrypt = Data
    End Function
    Private Sub cmdCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCopy.Click
        Dim LicenseData As New DataObject
        LicenseData.SetData(DataFormats.Text, txtReqCodeGen.Text)
        Clipboard.SetDataObject(LicenseData)
    End Sub

    Private Sub cmdPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPaste.Click
        If Clipboard.GetDataObject.GetDataPresent(DataFormats.Text) Then
            If Clipboard.GetDataObject.GetData(DataFormats.Text) = txtReqCodeGen.Text Then
                'the copy and paste buffers are logically identical  
                MsgBox("The User name and Actication code fields require different information. Please read the regstration instructions.", MsgBoxStyle.Exclamation)
            Else
                'The copy and paste buffers are different
                txtLibKeyIn.Text = Clipboard.GetDataObject.GetData(DataFormats.Text)
            End If
        Else
            'the paste buffer does not contain text data. Empty buffer.
        End If
    End Sub

    Private Sub cmdRegister_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        If (Me.txtUserName.Text <> String.Empty) Then
            Try
                'the key is for the library only
                Cursor.Current = Cursors.WaitCursor
                G.al.Register(txtLibKeyIn.Text, txtUserName.Text)
            Catch
                If G.demo = True Then
                    MessageBox.Show("The key you entered is invalid." + vbNewLine + _
                                    "TransCrypt not activated successfully as full version. Wait until trial package is over!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    MessageBox.Show("The key you entered is invalid." + vbNewLine + _
                                    "TransCrypt not activated successfully as full version. Please contact developer!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                Exit Sub
            End Try
            'library has been activated
            Try
                Dim exdate As Date
                With G.al
                    .Acquire(G.sMsg, G.sRemainingTrialDays, G.sRemainingTrialRuns, G.sTrialLength, G.sUsedDays, G.sExpirationDate, G.sRegisteredUser, G.sRegisteredLevel, G.sLicenseClass, G.sMaxCount, G.sLicenseFileType, Nothing)
                End With
                exdate = Convert.ToDateTime(G.sExpirationDate)
                If exdate.Year < 2000 Then 'if trial run out and new key is entered that expires in 1999 or older
                    MessageBox.Show("Trial period was successfully extended. Registered user: " + G.sRegisteredUser + ".", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    My.Forms.Registration.Show()
                    Me.Close()
                    Exit Sub
                Else 'new license file is get and does not expires in 1999 or older dates, so TC program is registered
                    If G.demo = True Then
                        MessageBox.Show("Licence is valid until: " + G.sExpirationDate + ". Registered user: " + G.sRegisteredUser + vbNewLine + _
                                        "Please buy full version for all features or contact developer for a licence key!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Licence is valid until: " + G.sExpirationDate + ". Registered user: " + G.sRegisteredUser + vbNewLine + _
                                  "Please contact developer for a licence key!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    My.Forms.Registration.Show()
                    Me.Close()
                End If
            Catch
                If G.demo = True Then
                    MessageBox.Show("There was an error registering your Trial. Activation code incorrect.", "Activation failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    MessageBox.Show("There was an error registering your Fullversion. Activation code incorrect.", "Activation failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End Try
        Else
            MessageBox.Show("Keyfile was not opened." + vbNewLine + _
                            "You have to type your name first." + vbNewLine + _
                            "Then you can open license key by pressing the folder ""Open lic."" button. Opened file should contain only your license key.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    Public Function Dec(ByRef strdata As String) As String
        Dim decArray() As String
        Dim i As Integer
        Dim Data As String
        decArray = Nothing
        decArray = Split(strdata, ".")
        For i = LBound(decArray) To UBound(decArray)
            Data = Data + Chr(CInt(CInt("17" & decArray(i)) / 11))
        Next i
        Dec = Data
    End Function

    Public Function Enc(ByRef strdata As String) As String
        Dim i, endat As Integer
        Dim Data As String
        Dim tmp As Integer
        Data = Nothing
        endat = Len(strdata)
        For i = 1 To endat
            tmp = Asc(Mid(strdata, i, 1)) * 11
            If Data = String.Empty Then
                Data = Hex(tmp)
            Else
                Data = Data & "." & Hex(tmp)
            End If
        Next i
        Enc = Data
    End Function

    Private Sub txtLibKeyIn_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLibKeyIn.TextChanged
        If Trim(txtLibKeyIn.Text) = String.Empty Then
            cmdRegister.Enabled = False
        Else
            cmdRegister.Enabled = True
        End If
    End Sub

    Private Sub btnCntTrial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCntTrial.Click
        My.Forms.Registration.Show()
        Me.Close()
    End Sub

    Private Sub btnSaveLic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveLic.Click
        If txtReqCodeGen.Text <> String.Empty Then
            If txtUserName.Text <> String.Empty Then
                If fbd1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim requestWriter As New StreamWriter(fbd1.SelectedPath + "\Licence_Request_Code_file.txt")
                    requestWriter.Write(txtUserName.Text + "-" + txtReqCodeGen.Text)
                    requestWriter.Close()
                    If G.demo = True Then
                        MessageBox.Show("License request key was successfully done, and file is saved successfully in " & fbd1.SelectedPath & "\Licence_Request_Code_file.txt" & vbNewLine & _
                                    "File contains Request code you have to send to Developer or Reseller." & vbNewLine & _
                                    "You have to SEND THIS FILE to developer AND the file you will receive from Developer at this e.mail address." & vbNewLine & _
                                    "After key has arrived OPEN it by pressing the ""Open lic."" button and REGISTER the program by pressing on  the ""Register"" button." & _
                                    vbNewLine & "DO NOT EDIT THE Licence_Request_Code_file.txt" & vbNewLine, "Licence saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("License request key was successfully done, and file is saved successfully in " & fbd1.SelectedPath & "\Licence_Request_Code_file.txt" & vbNewLine & _
                                    "File contains serialnumber you have to send to Developer or Reseller." & vbNewLine & _
                                    "You have to SEND THIS FILE to developer AND the file you will receive from Developer at this e.mail address." & vbNewLine & _
                                    "After key has arrived OPEN it by pressing the ""Open lic."" button and REGISTER the program by pressing on  the ""Register"" button." & _
                                    vbNewLine & "DO NOT EDIT THE Licence_Request_Code_file.txt" & vbNewLine, "Licence saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Else
                MessageBox.Show("You have to type your name first." + vbNewLine + _
                            "Then you can save your license request code to the disk as a text file.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    Private Sub btnOpenLic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpenLic.Click
        ofd1.Filter = "TXT files (*.txt)|*.txt"
        ofd1.FileName = "*.txt"
        If ofd1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                Dim keyReader As New StreamReader(ofd1.FileName)
                txtLibKeyIn.Text = keyReader.ReadToEnd
                keyReader.Close()
            Catch
                MessageBox.Show("Error in opening activation code from file. Text file is corrupted or does not contains any activation code." + vbNewLine + _
                                "The text file should start with your User name, followed by the '-' character, and than your Activation code.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub txtReqCodeGen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtReqCodeGen.KeyDown
        If e.KeyCode = Keys.F1 Then
            If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\licence.ini") Then
                Dim fn11 As Short
                Dim str, line1 As String
                str = String.Empty
                fn11 = FreeFile()
                FileOpen(fn11, (System.Windows.Forms.Application.StartupPath & "\licence.ini"), OpenMode.Random, , , 25)
                Dim decodedWriter As New StreamWriter(System.Windows.Forms.Application.StartupPath & "\licencedec.txt")
                Dim rec As Integer = 1
                Do While Not EOF(fn11)
                    FileGet(fn11, str, rec)
                    line1 = String.Empty
                    Dim seg2 As Integer
                    For seg2 = 0 To str.Length - 1
                        line1 = line1 & Chr(Asc(str.Substring(seg2, 1)) - 25)
                    Next seg2
                    decodedWriter.WriteLine(line1)
                    rec += 1
                Loop
                decodedWriter.Close()
                FileClose(fn11)
            End If
        End If
    End Sub

    Private Sub txtReqCodeGen_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReqCodeGen.TextChanged

    End Sub
End Class
