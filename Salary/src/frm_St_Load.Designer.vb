<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ST_Load
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ST_Load))
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.txtvwPEO_PST = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.txtvwPEO_PSTHokm = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.txtDomains = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SP_Salary = New System.Windows.Forms.GroupBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.txtSal_RPT_LIsts = New System.Windows.Forms.TextBox
        Me.txtSal_Rpt_Mazaya_Kartable = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.txtSP_ComputeSalary = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.txtSP_InsConstantForNewMonth = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.txtSP_FieldsHokmCompute = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.txtFN_AccTitle = New System.Windows.Forms.TextBox
        Me.txtSal_Rpt_Bime = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txt_Get_Value_Hokm = New System.Windows.Forms.TextBox
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.txtSP_ComputeContract = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtSHAMSI_DATE = New System.Windows.Forms.TextBox
        Me.txtBetWeen_Days = New System.Windows.Forms.TextBox
        Me.txtNextMonth = New System.Windows.Forms.TextBox
        Me.txtNumberToStr = New System.Windows.Forms.TextBox
        Me.txtPriorMonth = New System.Windows.Forms.TextBox
        Me.txtAddNMonth = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtSP_CreateOutFiles = New System.Windows.Forms.TextBox
        Me.txtSAL_RPT_MAZAYA_TEMP = New System.Windows.Forms.TextBox
        Me.txtSP_SelBijackSalary = New System.Windows.Forms.TextBox
        Me.txtSP_SelBijackInfo = New System.Windows.Forms.TextBox
        Me.txtSP_CreateVoucher = New System.Windows.Forms.TextBox
        Me.txtGet_Filds_Name = New System.Windows.Forms.TextBox
        Me.txt_Get_Time_Vorod = New System.Windows.Forms.TextBox
        Me.txt_Sal_Rpt_MazayaHokm_All = New System.Windows.Forms.TextBox
        Me.txt_Sal_Rpt_InfoHokm = New System.Windows.Forms.TextBox
        Me.SP_Salary.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(12, 161)
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox5.Size = New System.Drawing.Size(485, 21)
        Me.TextBox5.TabIndex = 4
        Me.TextBox5.Text = resources.GetString("TextBox5.Text")
        Me.TextBox5.Visible = False
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(12, 188)
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox6.Size = New System.Drawing.Size(485, 21)
        Me.TextBox6.TabIndex = 5
        Me.TextBox6.Text = resources.GetString("TextBox6.Text")
        Me.TextBox6.Visible = False
        '
        'txtvwPEO_PST
        '
        Me.txtvwPEO_PST.Location = New System.Drawing.Point(12, 134)
        Me.txtvwPEO_PST.Multiline = True
        Me.txtvwPEO_PST.Name = "txtvwPEO_PST"
        Me.txtvwPEO_PST.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtvwPEO_PST.Size = New System.Drawing.Size(485, 21)
        Me.txtvwPEO_PST.TabIndex = 3
        Me.txtvwPEO_PST.Text = resources.GetString("txtvwPEO_PST.Text")
        Me.txtvwPEO_PST.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(12, 80)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox2.Size = New System.Drawing.Size(485, 21)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.Text = "Create View vwBaseValues   With Encryption" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "As" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Select BSI.* , BV.ID as BV_ID,  BV.Value, BV.From_Date, BV.To_Date" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from BaseInfo  BSI LE" & _
            "FT join BaseValue  BV on BSI.ID= BV.BSI_ID "
        Me.TextBox2.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(12, 27)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox1.Size = New System.Drawing.Size(485, 21)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        Me.TextBox1.Visible = False
        '
        'txtvwPEO_PSTHokm
        '
        Me.txtvwPEO_PSTHokm.Location = New System.Drawing.Point(12, 215)
        Me.txtvwPEO_PSTHokm.Multiline = True
        Me.txtvwPEO_PSTHokm.Name = "txtvwPEO_PSTHokm"
        Me.txtvwPEO_PSTHokm.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtvwPEO_PSTHokm.Size = New System.Drawing.Size(485, 21)
        Me.txtvwPEO_PSTHokm.TabIndex = 5
        Me.txtvwPEO_PSTHokm.Text = resources.GetString("txtvwPEO_PSTHokm.Text")
        Me.txtvwPEO_PSTHokm.Visible = False
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(12, 54)
        Me.TextBox8.Multiline = True
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox8.Size = New System.Drawing.Size(485, 21)
        Me.TextBox8.TabIndex = 6
        Me.TextBox8.Text = resources.GetString("TextBox8.Text")
        Me.TextBox8.Visible = False
        '
        'txtDomains
        '
        Me.txtDomains.Location = New System.Drawing.Point(12, 262)
        Me.txtDomains.Multiline = True
        Me.txtDomains.Name = "txtDomains"
        Me.txtDomains.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtDomains.Size = New System.Drawing.Size(485, 21)
        Me.txtDomains.TabIndex = 5
        Me.txtDomains.Text = resources.GetString("txtDomains.Text")
        Me.txtDomains.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 246)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "مقادیر دامین"
        '
        'SP_Salary
        '
        Me.SP_Salary.Controls.Add(Me.TextBox25)
        Me.SP_Salary.Controls.Add(Me.txtSal_RPT_LIsts)
        Me.SP_Salary.Controls.Add(Me.txtSal_Rpt_Mazaya_Kartable)
        Me.SP_Salary.Controls.Add(Me.TextBox19)
        Me.SP_Salary.Controls.Add(Me.TextBox18)
        Me.SP_Salary.Controls.Add(Me.txtSP_ComputeSalary)
        Me.SP_Salary.Controls.Add(Me.TextBox16)
        Me.SP_Salary.Controls.Add(Me.txtSP_InsConstantForNewMonth)
        Me.SP_Salary.Controls.Add(Me.TextBox14)
        Me.SP_Salary.Controls.Add(Me.TextBox13)
        Me.SP_Salary.Controls.Add(Me.txtSP_FieldsHokmCompute)
        Me.SP_Salary.Controls.Add(Me.TextBox11)
        Me.SP_Salary.Controls.Add(Me.TextBox10)
        Me.SP_Salary.Controls.Add(Me.TextBox9)
        Me.SP_Salary.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SP_Salary.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SP_Salary.Location = New System.Drawing.Point(12, 299)
        Me.SP_Salary.Name = "SP_Salary"
        Me.SP_Salary.Size = New System.Drawing.Size(496, 426)
        Me.SP_Salary.TabIndex = 8
        Me.SP_Salary.TabStop = False
        Me.SP_Salary.Text = "StoredProcedure SALARY"
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(20, 390)
        Me.TextBox25.Multiline = True
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox25.Size = New System.Drawing.Size(461, 21)
        Me.TextBox25.TabIndex = 19
        Me.TextBox25.Text = resources.GetString("TextBox25.Text")
        Me.TextBox25.Visible = False
        '
        'txtSal_RPT_LIsts
        '
        Me.txtSal_RPT_LIsts.Location = New System.Drawing.Point(20, 363)
        Me.txtSal_RPT_LIsts.Multiline = True
        Me.txtSal_RPT_LIsts.Name = "txtSal_RPT_LIsts"
        Me.txtSal_RPT_LIsts.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtSal_RPT_LIsts.Size = New System.Drawing.Size(461, 21)
        Me.txtSal_RPT_LIsts.TabIndex = 18
        Me.txtSal_RPT_LIsts.Text = resources.GetString("txtSal_RPT_LIsts.Text")
        Me.txtSal_RPT_LIsts.Visible = False
        '
        'txtSal_Rpt_Mazaya_Kartable
        '
        Me.txtSal_Rpt_Mazaya_Kartable.Location = New System.Drawing.Point(20, 336)
        Me.txtSal_Rpt_Mazaya_Kartable.Multiline = True
        Me.txtSal_Rpt_Mazaya_Kartable.Name = "txtSal_Rpt_Mazaya_Kartable"
        Me.txtSal_Rpt_Mazaya_Kartable.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtSal_Rpt_Mazaya_Kartable.Size = New System.Drawing.Size(461, 21)
        Me.txtSal_Rpt_Mazaya_Kartable.TabIndex = 17
        Me.txtSal_Rpt_Mazaya_Kartable.Text = resources.GetString("txtSal_Rpt_Mazaya_Kartable.Text")
        Me.txtSal_Rpt_Mazaya_Kartable.Visible = False
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(20, 309)
        Me.TextBox19.Multiline = True
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox19.Size = New System.Drawing.Size(461, 21)
        Me.TextBox19.TabIndex = 16
        Me.TextBox19.Text = resources.GetString("TextBox19.Text")
        Me.TextBox19.Visible = False
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(20, 282)
        Me.TextBox18.Multiline = True
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox18.Size = New System.Drawing.Size(461, 21)
        Me.TextBox18.TabIndex = 15
        Me.TextBox18.Text = resources.GetString("TextBox18.Text")
        Me.TextBox18.Visible = False
        '
        'txtSP_ComputeSalary
        '
        Me.txtSP_ComputeSalary.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtSP_ComputeSalary.Location = New System.Drawing.Point(20, 255)
        Me.txtSP_ComputeSalary.Multiline = True
        Me.txtSP_ComputeSalary.Name = "txtSP_ComputeSalary"
        Me.txtSP_ComputeSalary.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtSP_ComputeSalary.Size = New System.Drawing.Size(461, 21)
        Me.txtSP_ComputeSalary.TabIndex = 14
        Me.txtSP_ComputeSalary.Text = resources.GetString("txtSP_ComputeSalary.Text")
        Me.txtSP_ComputeSalary.Visible = False
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(20, 221)
        Me.TextBox16.Multiline = True
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox16.Size = New System.Drawing.Size(461, 21)
        Me.TextBox16.TabIndex = 13
        Me.TextBox16.Text = resources.GetString("TextBox16.Text")
        Me.TextBox16.Visible = False
        '
        'txtSP_InsConstantForNewMonth
        '
        Me.txtSP_InsConstantForNewMonth.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtSP_InsConstantForNewMonth.Location = New System.Drawing.Point(20, 195)
        Me.txtSP_InsConstantForNewMonth.Multiline = True
        Me.txtSP_InsConstantForNewMonth.Name = "txtSP_InsConstantForNewMonth"
        Me.txtSP_InsConstantForNewMonth.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtSP_InsConstantForNewMonth.Size = New System.Drawing.Size(461, 21)
        Me.txtSP_InsConstantForNewMonth.TabIndex = 12
        Me.txtSP_InsConstantForNewMonth.Text = resources.GetString("txtSP_InsConstantForNewMonth.Text")
        Me.txtSP_InsConstantForNewMonth.Visible = False
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(20, 168)
        Me.TextBox14.Multiline = True
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox14.Size = New System.Drawing.Size(461, 21)
        Me.TextBox14.TabIndex = 11
        Me.TextBox14.Text = resources.GetString("TextBox14.Text")
        Me.TextBox14.Visible = False
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(20, 141)
        Me.TextBox13.Multiline = True
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox13.Size = New System.Drawing.Size(461, 21)
        Me.TextBox13.TabIndex = 10
        Me.TextBox13.Text = resources.GetString("TextBox13.Text")
        Me.TextBox13.Visible = False
        '
        'txtSP_FieldsHokmCompute
        '
        Me.txtSP_FieldsHokmCompute.Location = New System.Drawing.Point(20, 114)
        Me.txtSP_FieldsHokmCompute.Multiline = True
        Me.txtSP_FieldsHokmCompute.Name = "txtSP_FieldsHokmCompute"
        Me.txtSP_FieldsHokmCompute.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtSP_FieldsHokmCompute.Size = New System.Drawing.Size(461, 21)
        Me.txtSP_FieldsHokmCompute.TabIndex = 9
        Me.txtSP_FieldsHokmCompute.Text = resources.GetString("txtSP_FieldsHokmCompute.Text")
        Me.txtSP_FieldsHokmCompute.Visible = False
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(20, 87)
        Me.TextBox11.Multiline = True
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox11.Size = New System.Drawing.Size(461, 21)
        Me.TextBox11.TabIndex = 8
        Me.TextBox11.Text = resources.GetString("TextBox11.Text")
        Me.TextBox11.Visible = False
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(20, 60)
        Me.TextBox10.Multiline = True
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox10.Size = New System.Drawing.Size(461, 21)
        Me.TextBox10.TabIndex = 7
        Me.TextBox10.Text = resources.GetString("TextBox10.Text")
        Me.TextBox10.Visible = False
        '
        'TextBox9
        '
        Me.TextBox9.ForeColor = System.Drawing.Color.Goldenrod
        Me.TextBox9.Location = New System.Drawing.Point(20, 33)
        Me.TextBox9.Multiline = True
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox9.Size = New System.Drawing.Size(461, 21)
        Me.TextBox9.TabIndex = 6
        Me.TextBox9.Text = resources.GetString("TextBox9.Text")
        Me.TextBox9.Visible = False
        '
        'txtFN_AccTitle
        '
        Me.txtFN_AccTitle.Location = New System.Drawing.Point(12, 54)
        Me.txtFN_AccTitle.Multiline = True
        Me.txtFN_AccTitle.Name = "txtFN_AccTitle"
        Me.txtFN_AccTitle.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtFN_AccTitle.Size = New System.Drawing.Size(470, 21)
        Me.txtFN_AccTitle.TabIndex = 21
        Me.txtFN_AccTitle.Text = "CREATE FUNCTION FN_AccTitle (@AccCode varchar(100))" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  Returns varcha" & _
            "r(1000)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with encryption" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " As" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Begin" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   Return @AccCode" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " End"
        Me.txtFN_AccTitle.Visible = False
        '
        'txtSal_Rpt_Bime
        '
        Me.txtSal_Rpt_Bime.Location = New System.Drawing.Point(12, 27)
        Me.txtSal_Rpt_Bime.Multiline = True
        Me.txtSal_Rpt_Bime.Name = "txtSal_Rpt_Bime"
        Me.txtSal_Rpt_Bime.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtSal_Rpt_Bime.Size = New System.Drawing.Size(470, 21)
        Me.txtSal_Rpt_Bime.TabIndex = 20
        Me.txtSal_Rpt_Bime.Text = resources.GetString("txtSal_Rpt_Bime.Text")
        Me.txtSal_Rpt_Bime.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txt_Get_Value_Hokm)
        Me.GroupBox1.Controls.Add(Me.TextBox33)
        Me.GroupBox1.Controls.Add(Me.txtSP_ComputeContract)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(580, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(496, 131)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "StoredProcedure Personely"
        '
        'txt_Get_Value_Hokm
        '
        Me.txt_Get_Value_Hokm.ForeColor = System.Drawing.Color.Black
        Me.txt_Get_Value_Hokm.Location = New System.Drawing.Point(7, 95)
        Me.txt_Get_Value_Hokm.Multiline = True
        Me.txt_Get_Value_Hokm.Name = "txt_Get_Value_Hokm"
        Me.txt_Get_Value_Hokm.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_Get_Value_Hokm.Size = New System.Drawing.Size(485, 21)
        Me.txt_Get_Value_Hokm.TabIndex = 8
        Me.txt_Get_Value_Hokm.Text = resources.GetString("txt_Get_Value_Hokm.Text")
        Me.txt_Get_Value_Hokm.Visible = False
        '
        'TextBox33
        '
        Me.TextBox33.ForeColor = System.Drawing.Color.Olive
        Me.TextBox33.Location = New System.Drawing.Point(5, 39)
        Me.TextBox33.Multiline = True
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox33.Size = New System.Drawing.Size(485, 21)
        Me.TextBox33.TabIndex = 7
        Me.TextBox33.Text = "if exists (select * from dbo.sysobjects where id = object_id(N'[dbo].[SP_ComputeCo" & _
            "ntract]') and OBJECTPROPERTY(id, N'IsProcedure') = 1)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Drop Procedure SP_Co" & _
            "mputeContract" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.TextBox33.Visible = False
        '
        'txtSP_ComputeContract
        '
        Me.txtSP_ComputeContract.ForeColor = System.Drawing.Color.Black
        Me.txtSP_ComputeContract.Location = New System.Drawing.Point(5, 68)
        Me.txtSP_ComputeContract.Multiline = True
        Me.txtSP_ComputeContract.Name = "txtSP_ComputeContract"
        Me.txtSP_ComputeContract.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtSP_ComputeContract.Size = New System.Drawing.Size(485, 21)
        Me.txtSP_ComputeContract.TabIndex = 6
        Me.txtSP_ComputeContract.Text = resources.GetString("txtSP_ComputeContract.Text")
        Me.txtSP_ComputeContract.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtSHAMSI_DATE)
        Me.GroupBox2.Controls.Add(Me.txtBetWeen_Days)
        Me.GroupBox2.Controls.Add(Me.txtNextMonth)
        Me.GroupBox2.Controls.Add(Me.txtNumberToStr)
        Me.GroupBox2.Controls.Add(Me.txtPriorMonth)
        Me.GroupBox2.Controls.Add(Me.txtAddNMonth)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Controls.Add(Me.TextBox22)
        Me.GroupBox2.Controls.Add(Me.TextBox23)
        Me.GroupBox2.Controls.Add(Me.TextBox24)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(580, 149)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(496, 312)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Func Main"
        '
        'txtSHAMSI_DATE
        '
        Me.txtSHAMSI_DATE.Location = New System.Drawing.Point(11, 279)
        Me.txtSHAMSI_DATE.Multiline = True
        Me.txtSHAMSI_DATE.Name = "txtSHAMSI_DATE"
        Me.txtSHAMSI_DATE.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtSHAMSI_DATE.Size = New System.Drawing.Size(479, 21)
        Me.txtSHAMSI_DATE.TabIndex = 15
        Me.txtSHAMSI_DATE.Text = resources.GetString("txtSHAMSI_DATE.Text")
        Me.txtSHAMSI_DATE.Visible = False
        '
        'txtBetWeen_Days
        '
        Me.txtBetWeen_Days.Location = New System.Drawing.Point(9, 252)
        Me.txtBetWeen_Days.Multiline = True
        Me.txtBetWeen_Days.Name = "txtBetWeen_Days"
        Me.txtBetWeen_Days.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtBetWeen_Days.Size = New System.Drawing.Size(479, 21)
        Me.txtBetWeen_Days.TabIndex = 14
        Me.txtBetWeen_Days.Text = resources.GetString("txtBetWeen_Days.Text")
        Me.txtBetWeen_Days.Visible = False
        '
        'txtNextMonth
        '
        Me.txtNextMonth.Location = New System.Drawing.Point(7, 225)
        Me.txtNextMonth.Multiline = True
        Me.txtNextMonth.Name = "txtNextMonth"
        Me.txtNextMonth.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtNextMonth.Size = New System.Drawing.Size(479, 21)
        Me.txtNextMonth.TabIndex = 13
        Me.txtNextMonth.Text = resources.GetString("txtNextMonth.Text")
        Me.txtNextMonth.Visible = False
        '
        'txtNumberToStr
        '
        Me.txtNumberToStr.Location = New System.Drawing.Point(9, 201)
        Me.txtNumberToStr.Multiline = True
        Me.txtNumberToStr.Name = "txtNumberToStr"
        Me.txtNumberToStr.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtNumberToStr.Size = New System.Drawing.Size(479, 21)
        Me.txtNumberToStr.TabIndex = 12
        Me.txtNumberToStr.Text = resources.GetString("txtNumberToStr.Text")
        Me.txtNumberToStr.Visible = False
        '
        'txtPriorMonth
        '
        Me.txtPriorMonth.Location = New System.Drawing.Point(6, 176)
        Me.txtPriorMonth.Multiline = True
        Me.txtPriorMonth.Name = "txtPriorMonth"
        Me.txtPriorMonth.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtPriorMonth.Size = New System.Drawing.Size(485, 21)
        Me.txtPriorMonth.TabIndex = 11
        Me.txtPriorMonth.Text = resources.GetString("txtPriorMonth.Text")
        Me.txtPriorMonth.Visible = False
        '
        'txtAddNMonth
        '
        Me.txtAddNMonth.Location = New System.Drawing.Point(6, 149)
        Me.txtAddNMonth.Multiline = True
        Me.txtAddNMonth.Name = "txtAddNMonth"
        Me.txtAddNMonth.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtAddNMonth.Size = New System.Drawing.Size(485, 21)
        Me.txtAddNMonth.TabIndex = 10
        Me.txtAddNMonth.Text = resources.GetString("txtAddNMonth.Text")
        Me.txtAddNMonth.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(5, 122)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox3.Size = New System.Drawing.Size(485, 21)
        Me.TextBox3.TabIndex = 9
        Me.TextBox3.Text = resources.GetString("TextBox3.Text")
        Me.TextBox3.Visible = False
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(12, 95)
        Me.TextBox22.Multiline = True
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox22.Size = New System.Drawing.Size(474, 21)
        Me.TextBox22.TabIndex = 8
        Me.TextBox22.Text = resources.GetString("TextBox22.Text")
        Me.TextBox22.Visible = False
        '
        'TextBox23
        '
        Me.TextBox23.ForeColor = System.Drawing.Color.Olive
        Me.TextBox23.Location = New System.Drawing.Point(5, 39)
        Me.TextBox23.Multiline = True
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox23.Size = New System.Drawing.Size(485, 21)
        Me.TextBox23.TabIndex = 7
        Me.TextBox23.Text = resources.GetString("TextBox23.Text")
        Me.TextBox23.Visible = False
        '
        'TextBox24
        '
        Me.TextBox24.ForeColor = System.Drawing.Color.Black
        Me.TextBox24.Location = New System.Drawing.Point(5, 68)
        Me.TextBox24.Multiline = True
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox24.Size = New System.Drawing.Size(485, 21)
        Me.TextBox24.TabIndex = 6
        Me.TextBox24.Text = resources.GetString("TextBox24.Text")
        Me.TextBox24.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtSP_CreateOutFiles)
        Me.GroupBox3.Controls.Add(Me.txtSAL_RPT_MAZAYA_TEMP)
        Me.GroupBox3.Controls.Add(Me.txtSP_SelBijackSalary)
        Me.GroupBox3.Controls.Add(Me.txtSP_SelBijackInfo)
        Me.GroupBox3.Controls.Add(Me.txtSal_Rpt_Bime)
        Me.GroupBox3.Controls.Add(Me.txtFN_AccTitle)
        Me.GroupBox3.Controls.Add(Me.txtSP_CreateVoucher)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(585, 467)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(496, 254)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "StoredProcedure SALARY"
        '
        'txtSP_CreateOutFiles
        '
        Me.txtSP_CreateOutFiles.Location = New System.Drawing.Point(11, 211)
        Me.txtSP_CreateOutFiles.Multiline = True
        Me.txtSP_CreateOutFiles.Name = "txtSP_CreateOutFiles"
        Me.txtSP_CreateOutFiles.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtSP_CreateOutFiles.Size = New System.Drawing.Size(470, 21)
        Me.txtSP_CreateOutFiles.TabIndex = 24
        Me.txtSP_CreateOutFiles.Text = resources.GetString("txtSP_CreateOutFiles.Text")
        Me.txtSP_CreateOutFiles.Visible = False
        '
        'txtSAL_RPT_MAZAYA_TEMP
        '
        Me.txtSAL_RPT_MAZAYA_TEMP.Location = New System.Drawing.Point(11, 184)
        Me.txtSAL_RPT_MAZAYA_TEMP.Multiline = True
        Me.txtSAL_RPT_MAZAYA_TEMP.Name = "txtSAL_RPT_MAZAYA_TEMP"
        Me.txtSAL_RPT_MAZAYA_TEMP.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtSAL_RPT_MAZAYA_TEMP.Size = New System.Drawing.Size(470, 21)
        Me.txtSAL_RPT_MAZAYA_TEMP.TabIndex = 23
        Me.txtSAL_RPT_MAZAYA_TEMP.Text = resources.GetString("txtSAL_RPT_MAZAYA_TEMP.Text")
        Me.txtSAL_RPT_MAZAYA_TEMP.Visible = False
        '
        'txtSP_SelBijackSalary
        '
        Me.txtSP_SelBijackSalary.Location = New System.Drawing.Point(13, 157)
        Me.txtSP_SelBijackSalary.Multiline = True
        Me.txtSP_SelBijackSalary.Name = "txtSP_SelBijackSalary"
        Me.txtSP_SelBijackSalary.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtSP_SelBijackSalary.Size = New System.Drawing.Size(470, 21)
        Me.txtSP_SelBijackSalary.TabIndex = 23
        Me.txtSP_SelBijackSalary.Text = resources.GetString("txtSP_SelBijackSalary.Text")
        Me.txtSP_SelBijackSalary.Visible = False
        '
        'txtSP_SelBijackInfo
        '
        Me.txtSP_SelBijackInfo.Location = New System.Drawing.Point(12, 117)
        Me.txtSP_SelBijackInfo.Multiline = True
        Me.txtSP_SelBijackInfo.Name = "txtSP_SelBijackInfo"
        Me.txtSP_SelBijackInfo.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtSP_SelBijackInfo.Size = New System.Drawing.Size(470, 21)
        Me.txtSP_SelBijackInfo.TabIndex = 22
        Me.txtSP_SelBijackInfo.Text = resources.GetString("txtSP_SelBijackInfo.Text")
        Me.txtSP_SelBijackInfo.Visible = False
        '
        'txtSP_CreateVoucher
        '
        Me.txtSP_CreateVoucher.Location = New System.Drawing.Point(12, 81)
        Me.txtSP_CreateVoucher.Multiline = True
        Me.txtSP_CreateVoucher.Name = "txtSP_CreateVoucher"
        Me.txtSP_CreateVoucher.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtSP_CreateVoucher.Size = New System.Drawing.Size(470, 21)
        Me.txtSP_CreateVoucher.TabIndex = 10
        Me.txtSP_CreateVoucher.Text = resources.GetString("txtSP_CreateVoucher.Text")
        Me.txtSP_CreateVoucher.Visible = False
        '
        'txtGet_Filds_Name
        '
        Me.txtGet_Filds_Name.Location = New System.Drawing.Point(32, 731)
        Me.txtGet_Filds_Name.Multiline = True
        Me.txtGet_Filds_Name.Name = "txtGet_Filds_Name"
        Me.txtGet_Filds_Name.Size = New System.Drawing.Size(461, 20)
        Me.txtGet_Filds_Name.TabIndex = 11
        Me.txtGet_Filds_Name.Text = resources.GetString("txtGet_Filds_Name.Text")
        '
        'txt_Get_Time_Vorod
        '
        Me.txt_Get_Time_Vorod.Location = New System.Drawing.Point(12, 107)
        Me.txt_Get_Time_Vorod.Multiline = True
        Me.txt_Get_Time_Vorod.Name = "txt_Get_Time_Vorod"
        Me.txt_Get_Time_Vorod.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_Get_Time_Vorod.Size = New System.Drawing.Size(485, 21)
        Me.txt_Get_Time_Vorod.TabIndex = 12
        Me.txt_Get_Time_Vorod.Text = resources.GetString("txt_Get_Time_Vorod.Text")
        Me.txt_Get_Time_Vorod.Visible = False
        '
        'txt_Sal_Rpt_MazayaHokm_All
        '
        Me.txt_Sal_Rpt_MazayaHokm_All.Location = New System.Drawing.Point(592, 727)
        Me.txt_Sal_Rpt_MazayaHokm_All.Multiline = True
        Me.txt_Sal_Rpt_MazayaHokm_All.Name = "txt_Sal_Rpt_MazayaHokm_All"
        Me.txt_Sal_Rpt_MazayaHokm_All.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_Sal_Rpt_MazayaHokm_All.Size = New System.Drawing.Size(470, 21)
        Me.txt_Sal_Rpt_MazayaHokm_All.TabIndex = 25
        Me.txt_Sal_Rpt_MazayaHokm_All.Text = resources.GetString("txt_Sal_Rpt_MazayaHokm_All.Text")
        Me.txt_Sal_Rpt_MazayaHokm_All.Visible = False
        '
        'txt_Sal_Rpt_InfoHokm
        '
        Me.txt_Sal_Rpt_InfoHokm.Location = New System.Drawing.Point(592, 754)
        Me.txt_Sal_Rpt_InfoHokm.Multiline = True
        Me.txt_Sal_Rpt_InfoHokm.Name = "txt_Sal_Rpt_InfoHokm"
        Me.txt_Sal_Rpt_InfoHokm.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_Sal_Rpt_InfoHokm.Size = New System.Drawing.Size(470, 21)
        Me.txt_Sal_Rpt_InfoHokm.TabIndex = 26
        Me.txt_Sal_Rpt_InfoHokm.Text = resources.GetString("txt_Sal_Rpt_InfoHokm.Text")
        Me.txt_Sal_Rpt_InfoHokm.Visible = False
        '
        'frm_ST_Load
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1123, 787)
        Me.Controls.Add(Me.txt_Sal_Rpt_InfoHokm)
        Me.Controls.Add(Me.txt_Sal_Rpt_MazayaHokm_All)
        Me.Controls.Add(Me.txt_Get_Time_Vorod)
        Me.Controls.Add(Me.txtGet_Filds_Name)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.SP_Salary)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.txtDomains)
        Me.Controls.Add(Me.txtvwPEO_PSTHokm)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.txtvwPEO_PST)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_ST_Load"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmLoad"
        Me.SP_Salary.ResumeLayout(False)
        Me.SP_Salary.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents txtvwPEO_PST As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents txtvwPEO_PSTHokm As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents txtDomains As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SP_Salary As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents txtSP_FieldsHokmCompute As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents txtSal_RPT_LIsts As System.Windows.Forms.TextBox
    Friend WithEvents txtSal_Rpt_Mazaya_Kartable As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents txtSP_ComputeSalary As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents txtSP_InsConstantForNewMonth As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents txtSP_ComputeContract As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents txtSal_Rpt_Bime As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents txtFN_AccTitle As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSP_CreateVoucher As System.Windows.Forms.TextBox
    Friend WithEvents txtSP_SelBijackSalary As System.Windows.Forms.TextBox
    Friend WithEvents txtSP_SelBijackInfo As System.Windows.Forms.TextBox
    Friend WithEvents txtSAL_RPT_MAZAYA_TEMP As System.Windows.Forms.TextBox
    Friend WithEvents txtPriorMonth As System.Windows.Forms.TextBox
    Friend WithEvents txtAddNMonth As System.Windows.Forms.TextBox
    Friend WithEvents txtNextMonth As System.Windows.Forms.TextBox
    Friend WithEvents txtNumberToStr As System.Windows.Forms.TextBox
    Friend WithEvents txtSHAMSI_DATE As System.Windows.Forms.TextBox
    Friend WithEvents txtBetWeen_Days As System.Windows.Forms.TextBox
    Friend WithEvents txtSP_CreateOutFiles As System.Windows.Forms.TextBox
    Friend WithEvents txtGet_Filds_Name As System.Windows.Forms.TextBox
    Friend WithEvents txt_Get_Value_Hokm As System.Windows.Forms.TextBox
    Friend WithEvents txt_Get_Time_Vorod As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sal_Rpt_MazayaHokm_All As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sal_Rpt_InfoHokm As System.Windows.Forms.TextBox
End Class
