<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MdiMainForm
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
        Me.mnuSystem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuS_Setting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuS_Base = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuS_ItemP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuS_Zaraeb = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuS_Maliat = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnufrm_ST_Groh = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuS_Workshop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnufrm_ST_setting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPeople = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuS_Perssnel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuH_Report_People = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHokm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuH_Hokm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuH_Report_Hokm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuH_Time = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuH_Mazaya = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuH_Mamoriat = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuH_Vorod = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuH_Reward = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSalary = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuH_Fish = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDefinitive = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBijackPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuH_Report = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuH_Report_Mamoriat = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuH_Report_Padash = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuH_Report_Vorod = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuH_Export = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCalendar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTaghvim = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuzn_ST_Monasebat = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUsers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuzn_ST_User = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnufrm_ST_G_User = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPass = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMaintain = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnufrm_ST_Back_Up = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMD_Restore_Data = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnufrm_ST_Back_UP_Setting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnufrm_ST_SQL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSMS_One = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuzn_SMS_Panel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnufrm_SMS_Internet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnufrm_SMS_Setting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDesk = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShort_New = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphic = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblDore = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.MenuStrip1.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSystem, Me.mnuBase, Me.mnuPeople, Me.mnuHokm, Me.mnuMonth, Me.mnuSalary, Me.mnuReport, Me.mnuExport, Me.mnuCalendar, Me.mnuUsers, Me.mnuMaintain, Me.mnuSMS, Me.mnuDesk})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MenuStrip1.Size = New System.Drawing.Size(1000, 29)
        Me.MenuStrip1.TabIndex = 0
        '
        'mnuSystem
        '
        Me.mnuSystem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLock, Me.mnuExit})
        Me.mnuSystem.Name = "mnuSystem"
        Me.mnuSystem.Text = "سیستم"
        '
        'mnuLock
        '
        Me.mnuLock.Name = "mnuLock"
        Me.mnuLock.Text = "قفل برنامه"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Text = "خروج"
        '
        'mnuBase
        '
        Me.mnuBase.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuS_Setting, Me.mnuS_Base, Me.mnuS_ItemP, Me.mnuS_Zaraeb, Me.mnuS_Maliat, Me.mnufrm_ST_Groh, Me.mnuS_Workshop, Me.mnufrm_ST_setting})
        Me.mnuBase.Name = "mnuBase"
        Me.mnuBase.Text = "اطلاعات پایه"
        '
        'mnuS_Setting
        '
        Me.mnuS_Setting.Name = "mnuS_Setting"
        Me.mnuS_Setting.Tag = "S_Setting"
        Me.mnuS_Setting.Text = "تنظیمات پایه سیستم"
        '
        'mnuS_Base
        '
        Me.mnuS_Base.Name = "mnuS_Base"
        Me.mnuS_Base.Tag = "S_Base"
        Me.mnuS_Base.Text = "اطلاعات پایه"
        '
        'mnuS_ItemP
        '
        Me.mnuS_ItemP.Name = "mnuS_ItemP"
        Me.mnuS_ItemP.Tag = "S_ItemP"
        Me.mnuS_ItemP.Text = "آیتمهای پرسنلی و حقوقی"
        '
        'mnuS_Zaraeb
        '
        Me.mnuS_Zaraeb.Name = "mnuS_Zaraeb"
        Me.mnuS_Zaraeb.Tag = "S_Zaraeb"
        Me.mnuS_Zaraeb.Text = "ضرایب حکمی و حقوقی"
        '
        'mnuS_Maliat
        '
        Me.mnuS_Maliat.Name = "mnuS_Maliat"
        Me.mnuS_Maliat.Tag = "S_Maliat"
        Me.mnuS_Maliat.Text = "ثبت جدول مالیات"
        '
        'mnufrm_ST_Groh
        '
        Me.mnufrm_ST_Groh.Name = "mnufrm_ST_Groh"
        Me.mnufrm_ST_Groh.Tag = "frm_ST_Groh"
        Me.mnufrm_ST_Groh.Text = "حوزه محل خدمت"
        '
        'mnuS_Workshop
        '
        Me.mnuS_Workshop.Name = "mnuS_Workshop"
        Me.mnuS_Workshop.Tag = "S_Workshop"
        Me.mnuS_Workshop.Text = "تعریف کارگاهها"
        '
        'mnufrm_ST_setting
        '
        Me.mnufrm_ST_setting.Name = "mnufrm_ST_setting"
        Me.mnufrm_ST_setting.Tag = "frm_ST_setting"
        Me.mnufrm_ST_setting.Text = "تنظيمات برنامه"
        '
        'mnuPeople
        '
        Me.mnuPeople.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuS_Perssnel, Me.mnuH_Report_People})
        Me.mnuPeople.Name = "mnuPeople"
        Me.mnuPeople.Text = "پرسنل"
        '
        'mnuS_Perssnel
        '
        Me.mnuS_Perssnel.Name = "mnuS_Perssnel"
        Me.mnuS_Perssnel.Tag = "S_Perssnel"
        Me.mnuS_Perssnel.Text = "تعریف پرسنل"
        '
        'mnuH_Report_People
        '
        Me.mnuH_Report_People.Name = "mnuH_Report_People"
        Me.mnuH_Report_People.Tag = "H_Report_People"
        Me.mnuH_Report_People.Text = "گزارشات پرسنل"
        '
        'mnuHokm
        '
        Me.mnuHokm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuH_Hokm, Me.mnuH_Report_Hokm})
        Me.mnuHokm.Name = "mnuHokm"
        Me.mnuHokm.Text = "احکام"
        '
        'mnuH_Hokm
        '
        Me.mnuH_Hokm.Name = "mnuH_Hokm"
        Me.mnuH_Hokm.Tag = "H_Hokm"
        Me.mnuH_Hokm.Text = "صدور حکم"
        '
        'mnuH_Report_Hokm
        '
        Me.mnuH_Report_Hokm.Name = "mnuH_Report_Hokm"
        Me.mnuH_Report_Hokm.Tag = "H_Report_Hokm"
        Me.mnuH_Report_Hokm.Text = "گزارشات احکام"
        '
        'mnuMonth
        '
        Me.mnuMonth.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuH_Time, Me.mnuH_Mazaya, Me.mnuH_Mamoriat, Me.mnuH_Vorod, Me.mnuH_Reward})
        Me.mnuMonth.Name = "mnuMonth"
        Me.mnuMonth.Text = "اطلاعات ماهانه"
        '
        'mnuH_Time
        '
        Me.mnuH_Time.Name = "mnuH_Time"
        Me.mnuH_Time.Tag = "H_Time"
        Me.mnuH_Time.Text = "ورود تایم کارت"
        '
        'mnuH_Mazaya
        '
        Me.mnuH_Mazaya.Name = "mnuH_Mazaya"
        Me.mnuH_Mazaya.Tag = "H_Mazaya"
        Me.mnuH_Mazaya.Text = "ثبت مزایا و کسور ثابت"
        '
        'mnuH_Mamoriat
        '
        Me.mnuH_Mamoriat.Name = "mnuH_Mamoriat"
        Me.mnuH_Mamoriat.Tag = "H_Mamoriat"
        Me.mnuH_Mamoriat.Text = "ماموریتها"
        '
        'mnuH_Vorod
        '
        Me.mnuH_Vorod.Name = "mnuH_Vorod"
        Me.mnuH_Vorod.Tag = "H_Vorod"
        Me.mnuH_Vorod.Text = "ثبت ورود و خروج"
        '
        'mnuH_Reward
        '
        Me.mnuH_Reward.Name = "mnuH_Reward"
        Me.mnuH_Reward.Tag = "H_Reward"
        Me.mnuH_Reward.Text = "ورود پاداش"
        '
        'mnuSalary
        '
        Me.mnuSalary.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuH_Fish, Me.mnuDefinitive, Me.mnuBijackPrint, Me.mnuH_Report})
        Me.mnuSalary.Name = "mnuSalary"
        Me.mnuSalary.Text = "حقوق و دستمزد"
        '
        'mnuH_Fish
        '
        Me.mnuH_Fish.Name = "mnuH_Fish"
        Me.mnuH_Fish.Tag = "H_Fish"
        Me.mnuH_Fish.Text = "محاسبه حقوق"
        '
        'mnuDefinitive
        '
        Me.mnuDefinitive.Name = "mnuDefinitive"
        Me.mnuDefinitive.Tag = "Definitive"
        Me.mnuDefinitive.Text = "قطعی کردن حقوق"
        '
        'mnuBijackPrint
        '
        Me.mnuBijackPrint.Name = "mnuBijackPrint"
        Me.mnuBijackPrint.Tag = "BijackPrint"
        Me.mnuBijackPrint.Text = "چاپ فیش حقوقی"
        '
        'mnuH_Report
        '
        Me.mnuH_Report.Name = "mnuH_Report"
        Me.mnuH_Report.Tag = "H_Report"
        Me.mnuH_Report.Text = "گزارشات"
        '
        'mnuReport
        '
        Me.mnuReport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuH_Report_Mamoriat, Me.mnuH_Report_Padash, Me.mnuH_Report_Vorod})
        Me.mnuReport.Name = "mnuReport"
        Me.mnuReport.Text = "گزارشات"
        '
        'mnuH_Report_Mamoriat
        '
        Me.mnuH_Report_Mamoriat.Name = "mnuH_Report_Mamoriat"
        Me.mnuH_Report_Mamoriat.Tag = "H_Report_Mamoriat"
        Me.mnuH_Report_Mamoriat.Text = "گزارشات ماموریتها"
        '
        'mnuH_Report_Padash
        '
        Me.mnuH_Report_Padash.Name = "mnuH_Report_Padash"
        Me.mnuH_Report_Padash.Tag = "H_Report_Padash"
        Me.mnuH_Report_Padash.Text = "گزارشات پاداشها"
        '
        'mnuH_Report_Vorod
        '
        Me.mnuH_Report_Vorod.Name = "mnuH_Report_Vorod"
        Me.mnuH_Report_Vorod.Tag = "H_Report_Vorod"
        Me.mnuH_Report_Vorod.Text = "گزارشات ورود و خروج"
        '
        'mnuExport
        '
        Me.mnuExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuH_Export})
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.Text = "فایلهای خروجی"
        '
        'mnuH_Export
        '
        Me.mnuH_Export.Name = "mnuH_Export"
        Me.mnuH_Export.Tag = "H_Export"
        Me.mnuH_Export.Text = "تهیه فایلهای خروجی"
        '
        'mnuCalendar
        '
        Me.mnuCalendar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTaghvim, Me.mnuzn_ST_Monasebat})
        Me.mnuCalendar.Name = "mnuCalendar"
        Me.mnuCalendar.Text = "تقویم"
        '
        'mnuTaghvim
        '
        Me.mnuTaghvim.Name = "mnuTaghvim"
        Me.mnuTaghvim.Text = "تقویم"
        '
        'mnuzn_ST_Monasebat
        '
        Me.mnuzn_ST_Monasebat.Name = "mnuzn_ST_Monasebat"
        Me.mnuzn_ST_Monasebat.Tag = "zn_ST_Monasebat"
        Me.mnuzn_ST_Monasebat.Text = "تعريف مناسبتها"
        '
        'mnuUsers
        '
        Me.mnuUsers.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuzn_ST_User, Me.mnufrm_ST_G_User, Me.mnuPass})
        Me.mnuUsers.Name = "mnuUsers"
        Me.mnuUsers.Text = "کاربران"
        '
        'mnuzn_ST_User
        '
        Me.mnuzn_ST_User.Name = "mnuzn_ST_User"
        Me.mnuzn_ST_User.Tag = "zn_ST_User"
        Me.mnuzn_ST_User.Text = "تعريف كاربران"
        '
        'mnufrm_ST_G_User
        '
        Me.mnufrm_ST_G_User.Name = "mnufrm_ST_G_User"
        Me.mnufrm_ST_G_User.Tag = "frm_ST_G_User"
        Me.mnufrm_ST_G_User.Text = "گزارش كاربران"
        '
        'mnuPass
        '
        Me.mnuPass.Name = "mnuPass"
        Me.mnuPass.Text = "تغيير رمز عبور"
        '
        'mnuMaintain
        '
        Me.mnuMaintain.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnufrm_ST_Back_Up, Me.mnuMD_Restore_Data, Me.mnufrm_ST_Back_UP_Setting, Me.mnufrm_ST_SQL})
        Me.mnuMaintain.Name = "mnuMaintain"
        Me.mnuMaintain.Text = "پشتیبانگیری"
        '
        'mnufrm_ST_Back_Up
        '
        Me.mnufrm_ST_Back_Up.Name = "mnufrm_ST_Back_Up"
        Me.mnufrm_ST_Back_Up.Tag = "frm_ST_Back_Up"
        Me.mnufrm_ST_Back_Up.Text = "پشتيبانگيري از اطلاعات"
        '
        'mnuMD_Restore_Data
        '
        Me.mnuMD_Restore_Data.Name = "mnuMD_Restore_Data"
        Me.mnuMD_Restore_Data.Tag = "MD_Restore_Data"
        Me.mnuMD_Restore_Data.Text = "بازيابي اطلاعات"
        '
        'mnufrm_ST_Back_UP_Setting
        '
        Me.mnufrm_ST_Back_UP_Setting.Name = "mnufrm_ST_Back_UP_Setting"
        Me.mnufrm_ST_Back_UP_Setting.Tag = "frm_ST_Back_UP_Setting"
        Me.mnufrm_ST_Back_UP_Setting.Text = "تنظيمات پشتيانگيري"
        '
        'mnufrm_ST_SQL
        '
        Me.mnufrm_ST_SQL.Name = "mnufrm_ST_SQL"
        Me.mnufrm_ST_SQL.Tag = "frm_ST_SQL"
        Me.mnufrm_ST_SQL.Text = "SQL پردازشگر فرامين"
        '
        'mnuSMS
        '
        Me.mnuSMS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSMS_One, Me.mnuzn_SMS_Panel, Me.mnufrm_SMS_Internet, Me.mnufrm_SMS_Setting})
        Me.mnuSMS.Name = "mnuSMS"
        Me.mnuSMS.Text = "پیامک"
        '
        'mnuSMS_One
        '
        Me.mnuSMS_One.Name = "mnuSMS_One"
        Me.mnuSMS_One.Text = "ارسال پيامك"
        '
        'mnuzn_SMS_Panel
        '
        Me.mnuzn_SMS_Panel.Name = "mnuzn_SMS_Panel"
        Me.mnuzn_SMS_Panel.Tag = "zn_SMS_Panel"
        Me.mnuzn_SMS_Panel.Text = "تعريف پنل اينترنتي"
        '
        'mnufrm_SMS_Internet
        '
        Me.mnufrm_SMS_Internet.Name = "mnufrm_SMS_Internet"
        Me.mnufrm_SMS_Internet.Tag = "frm_SMS_Internet"
        Me.mnufrm_SMS_Internet.Text = "تنظیمات سامانه اينترنتي"
        '
        'mnufrm_SMS_Setting
        '
        Me.mnufrm_SMS_Setting.Name = "mnufrm_SMS_Setting"
        Me.mnufrm_SMS_Setting.Tag = "frm_SMS_Setting"
        Me.mnufrm_SMS_Setting.Text = "تنظیمات مودم"
        '
        'mnuDesk
        '
        Me.mnuDesk.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShort_New, Me.mnuGraphic})
        Me.mnuDesk.Name = "mnuDesk"
        Me.mnuDesk.Text = "میز کار"
        '
        'mnuShort_New
        '
        Me.mnuShort_New.Name = "mnuShort_New"
        Me.mnuShort_New.Text = "میانبر جدید"
        '
        'mnuGraphic
        '
        Me.mnuGraphic.Name = "mnuGraphic"
        Me.mnuGraphic.Text = "تنظيمات گرافيكي"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.StatusStrip1.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblUser, Me.lblDore, Me.lblDate})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 626)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1000, 24)
        Me.StatusStrip1.TabIndex = 1
        '
        'lblUser
        '
        Me.lblUser.Name = "lblUser"
        '
        'lblDore
        '
        Me.lblDore.Name = "lblDore"
        '
        'lblDate
        '
        Me.lblDate.Name = "lblDate"
        Me.lblUser.Spring = True
        '
        'MdiMainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.ClientSize = New System.Drawing.Size(1000, 650)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MdiMainForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "حقوق و دستمزد"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuSystem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuS_Setting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuS_Base As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuS_ItemP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuS_Zaraeb As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuS_Maliat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnufrm_ST_Groh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuS_Workshop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnufrm_ST_setting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPeople As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuS_Perssnel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuH_Report_People As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHokm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuH_Hokm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuH_Report_Hokm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuH_Time As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuH_Mazaya As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuH_Mamoriat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuH_Vorod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuH_Reward As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSalary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuH_Fish As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDefinitive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBijackPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuH_Report As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuH_Report_Mamoriat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuH_Report_Padash As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuH_Report_Vorod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuH_Export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCalendar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTaghvim As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuzn_ST_Monasebat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUsers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuzn_ST_User As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnufrm_ST_G_User As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMaintain As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnufrm_ST_Back_Up As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMD_Restore_Data As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnufrm_ST_Back_UP_Setting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnufrm_ST_SQL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSMS_One As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuzn_SMS_Panel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnufrm_SMS_Internet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnufrm_SMS_Setting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDesk As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShort_New As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGraphic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblDore As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblDate As System.Windows.Forms.ToolStripStatusLabel
End Class
