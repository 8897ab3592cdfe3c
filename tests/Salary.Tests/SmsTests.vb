Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' One message (frm_SMS_One, from the SMS menu), the internet panels and settings (frm_MSH(zn_SMS_Panel) with
''' frm_SMS_Panel, frm_SMS_Internet) and the modem settings (frm_SMS_Setting). The modem and panel stand-ins write each
''' message sent as a line of SMS\Outbox.txt in the program's folder.
''' </summary>
<Collection("Database")>
Public Class SmsTests
    Public Sub New(server As SqlServerFixture)
        Open()
    End Sub

    <Fact>
    Public Sub OneMessage_GoesThroughTheModemOrTheChosenPanel_AndAnEmptyNumberIsRefused()
        Dim outbox = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SMS", "Outbox.txt")
        Dim main = Global.Salary.My.MyProject.Forms.MdiMainForm
        Dim chosen = Scalar("SELECT 'IS_I_Def = ' + ISNULL(CAST(CAST(IS_I_Def AS int) AS varchar), 'NULL') + ', Code_IPn = ' + ISNULL(CAST(Code_IPn AS varchar), 'NULL') FROM SMS_I_Setting")
        Scalar("INSERT INTO SMS_I_Panel VALUES (901, 'پنل آزمون نه', 'panel9', NEWID(), '" & Mdl_EncryptStr("9", "ENCRYPTION_KEY_PLACEHOLDER") & "', 1)")
        Scalar("UPDATE SMS_Setting SET CM_Port = 4")
        main.Show()
        Try
            For Each way In {(0, "Modem COM4"), (1, "Panel panel9")}
                Scalar("UPDATE SMS_I_Setting SET IS_I_Def = " & way.Item1 & ", Code_IPn = 901")
                Dim sent = If(File.Exists(outbox), File.ReadAllLines(outbox).Length, 0)
                Dim seen = Run(AddressOf main.mnuSMS_One.PerformClick, Answer(Of frm_SMS_One)(
                    Sub(d)
                        d.txtMatn.Text = "سلام آزمون نه"
                        d.CmdSend.PerformClick()
                        d.txtMobile.Text = "0912000000" & way.Item1
                        d.CmdSend.PerformClick()
                    End Sub))
                Assert.Equal({"ارسال پیامک", "همراه: نمی تواند خالی باشد", "پيامك ارسال شد"}, seen)
                Dim lines = File.ReadAllLines(outbox)
                Assert.Equal(sent + 1, lines.Length)
                Assert.EndsWith(vbTab & way.Item2 & vbTab & "0912000000" & way.Item1 & vbTab & "سلام آزمون نه", lines.Last())
            Next
        Finally
            main.Hide()
            Scalar("UPDATE SMS_I_Setting SET " & chosen.ToString())
        End Try
    End Sub

    <Fact>
    Public Sub InternetPanel_IsSavedAndListed_AndTheInternetSettingsAreReadBack()
        Dim listed = -1
        ' The menu item's job lists the panels as a dialog; its New button opens the panel's editor.
        Run(Sub() MDL_Short_Run("zn_SMS_Panel"), Answer(Of frm_MSH)(
            Sub(f)
                f.CmdNew.PerformClick()
                listed = Pick(f.MSH, "كد", 1001)
            End Sub), Answer(Of frm_SMS_Panel)(
            Sub(d)
                d.txtCode.Text = "1001" : d.txtName.Text = "پنل آزمون ده"
                d.txtUser.Text = "panel10" : d.txtPass.Text = "10"
                d.CmdSave.PerformClick()
            End Sub))
        Assert.True(listed >= 0)
        Assert.Equal("panel10", Scalar("SELECT User_IPn FROM SMS_I_Panel WHERE Code_IPn = 1001"))
        Assert.Single(OnItsWindow(Of frm_SMS_Internet)("frm_SMS_Internet",
            Sub(f)
                f.CH_TIME.Checked = True : f.txtTime.Text = "12"
                f.CH_SEND.Checked = True : f.CH_GSM.Checked = True
                f.Z_SH1.z_ID = "1001"
                f.CmdSave.PerformClick()
            End Sub))
        Dim shown = ""
        OnItsWindow(Of frm_SMS_Internet)("frm_SMS_Internet", Sub(f) shown = String.Join(",", f.CH_TIME.Checked, f.txtTime.Text, f.CH_SEND.Checked, f.CH_GSM.Checked, f.Z_SH1.z_ID))
        Assert.Equal("True,12,True,True,1001", shown)
    End Sub

    <Fact>
    Public Sub ModemSettings_AreSaved_AndReadBackWhenTheWindowOpensAgain()
        Assert.Single(OnItsWindow(Of frm_SMS_Setting)("frm_SMS_Setting",
            Sub(f)
                f.CM_Port.SelectedIndex = 4 : f.CM_Protokol.SelectedIndex = 2 : f.CM_Noe.SelectedIndex = 1 : f.CM_Time.SelectedIndex = 3
                f.txtSpeed.Text = "9600" : f.txtPinCode.Text = "1111" : f.txtTime.Text = "40" : f.txtSpace.Text = "6" : f.txtTray.Text = "4" : f.txtError.Text = "2"
                f.CH_Del_New.Checked = True : f.CH_Del_Report.Checked = False : f.Ch_Delivery.Checked = True
                f.CmdSave.PerformClick()
            End Sub))
        Assert.Equal(5, CInt(Scalar("SELECT CM_Port FROM SMS_Setting")))
        Dim shown = ""
        OnItsWindow(Of frm_SMS_Setting)("frm_SMS_Setting",
            Sub(f) shown = String.Join(",", f.CM_Port.Text, f.CM_Protokol.Text, f.CM_Noe.Text, f.CM_Time.Text, f.txtSpeed.Text, f.txtPinCode.Text,
                                       f.txtTime.Text, f.txtSpace.Text, f.txtTray.Text, f.txtError.Text, f.CH_Del_New.Checked, f.CH_Del_Report.Checked, f.Ch_Delivery.Checked))
        Assert.Equal("COM 5,Even,Hardware,3 Days,9600,1111,40,6,4,2,True,False,True", shown)
    End Sub

    ''' <summary>
    ''' Runs the menu item's job on its window, then disposes the window, so that the next opening shows, as after a
    ''' restart, what was saved and not what was typed; under Mono a closed dialog also keeps its answer, which would
    ''' leave it open when it is shown again.
    ''' </summary>
    Private Shared Function OnItsWindow(Of T As Form)(tag As String, act As Action(Of T)) As List(Of String)
        Dim window As Form = Nothing
        Try
            Return Run(Sub() MDL_Short_Run(tag), Sub(f)
                                                     window = f
                                                     act(CType(f, T))
                                                 End Sub)
        Finally
            window?.Dispose()
        End Try
    End Function
End Class
