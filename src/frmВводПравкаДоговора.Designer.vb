Partial Class frmВводПравкаДоговора
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmВводПравкаДоговора))
        Me.tabcntrl_Pages = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tablelayout_01 = New System.Windows.Forms.TableLayoutPanel()
        Me.tbllayoutpanel_0_ОбщиеСведения = New System.Windows.Forms.TableLayoutPanel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.checkbox_Возобновлен = New System.Windows.Forms.CheckBox()
        Me.datepicker_ДатаПоложЗакл = New System.Windows.Forms.DateTimePicker()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmbox_РазработчОсвоен = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.datepicker_СрокОсвоен = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chbox_ПроектОсвоен = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.datepicker_ДатаАктПриема = New System.Windows.Forms.DateTimePicker()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtbox_НомерАктаПриема = New System.Windows.Forms.TextBox()
        Me.datepicker_ДатаГосРег = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtbox_НомерГосРегистр = New System.Windows.Forms.TextBox()
        Me.cmbox_СрокДействия = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbox_ВидПользования = New System.Windows.Forms.ComboBox()
        Me.cmbox_ОснованиеПредоставления = New System.Windows.Forms.ComboBox()
        Me.txtbox_Местоположение = New System.Windows.Forms.TextBox()
        Me.txtbox_КадастрНомер = New System.Windows.Forms.TextBox()
        Me.txtbox_НомерГЛР = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btn_Очист_ДатаГосРег = New System.Windows.Forms.Button()
        Me.btn_Очист_ДатаАктПриема = New System.Windows.Forms.Button()
        Me.btn_Очист_datepicker_СрокОсвоен = New System.Windows.Forms.Button()
        Me.btn_Очист_datepicker_ДатаПоложЗакл = New System.Windows.Forms.Button()
        Me.pnl_ДальГа = New System.Windows.Forms.Panel()
        Me.tblPanel_Дальга = New System.Windows.Forms.TableLayoutPanel()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.checkbox_ДальГа = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.checkbox_ЗаключенНовСрок = New System.Windows.Forms.CheckBox()
        Me.tblPanel_Old = New System.Windows.Forms.TableLayoutPanel()
        Me.btn_AddOldContract = New System.Windows.Forms.Button()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtbox_НомерДоговораСтар = New System.Windows.Forms.TextBox()
        Me.datepicker_ДатаДоговораСтар = New System.Windows.Forms.DateTimePicker()
        Me.cmbox_ОснованиеПредСтар = New System.Windows.Forms.ComboBox()
        Me.btn_Очист_ДатаДоговораСтар = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel_1_ВидИспользования = New System.Windows.Forms.TableLayoutPanel()
        Me.ItemCheckBox19000 = New System.Windows.Forms.CheckBox()
        Me.ItemLabel19000 = New System.Windows.Forms.Label()
        Me.ItemLabel01000 = New System.Windows.Forms.Label()
        Me.ItemLabel02000 = New System.Windows.Forms.Label()
        Me.ItemLabel03000 = New System.Windows.Forms.Label()
        Me.ItemLabel04000 = New System.Windows.Forms.Label()
        Me.ItemLabel05000 = New System.Windows.Forms.Label()
        Me.ItemLabel06000 = New System.Windows.Forms.Label()
        Me.ItemLabel07000 = New System.Windows.Forms.Label()
        Me.ItemLabel08000 = New System.Windows.Forms.Label()
        Me.ItemLabel09000 = New System.Windows.Forms.Label()
        Me.ItemLabel10000 = New System.Windows.Forms.Label()
        Me.ItemLabel12000 = New System.Windows.Forms.Label()
        Me.ItemLabel14000 = New System.Windows.Forms.Label()
        Me.ItemLabel15000 = New System.Windows.Forms.Label()
        Me.ItemLabel16000 = New System.Windows.Forms.Label()
        Me.ItemLabel17000 = New System.Windows.Forms.Label()
        Me.ItemLabel18000 = New System.Windows.Forms.Label()
        Me.ItemLabel13000 = New System.Windows.Forms.Label()
        Me.ItemLabel11000 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ItemCheckBox01000 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox02000 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox03000 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox05000 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox07000 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox06000 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox04000 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox08000 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox09000 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox10000 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox11000 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox12000 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox13000 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox14000 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox15000 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox16000 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox17000 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox18000 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.tbLayout_01 = New System.Windows.Forms.TableLayoutPanel()
        Me.tbLayout_02 = New System.Windows.Forms.TableLayoutPanel()
        Me.dtGrid_2 = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.btn_2_ОчиститьДанные = New System.Windows.Forms.Button()
        Me.btn_2_СохранитьДанные = New System.Windows.Forms.Button()
        Me.btn_2_Печать = New System.Windows.Forms.Button()
        Me.btn_Контроль = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.VolumesGrid = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.btn_3_ОчиститьДанные = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.btn_3_СохранитьДанные = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.dtGrid_4 = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.btn_4_ОчиститьДанные = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btn_4_СохранитьДанные = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.dtGrid_5 = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.btn_5_ОчиститьДанные = New System.Windows.Forms.Button()
        Me.btn_5_СохранитьДанные = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.dtGrid_6 = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel()
        Me.btn_6_ОчиститьДанные = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.btn_6_СохранитьДанные = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel16 = New System.Windows.Forms.TableLayoutPanel()
        Me.dtGrid_7 = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel17 = New System.Windows.Forms.TableLayoutPanel()
        Me.btn_7_ОчиститьДанные = New System.Windows.Forms.Button()
        Me.btn_7_СохранитьДанные = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel18 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel19 = New System.Windows.Forms.TableLayoutPanel()
        Me.dtGrid_8 = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel20 = New System.Windows.Forms.TableLayoutPanel()
        Me.btn_8_ОчиститьДанные = New System.Windows.Forms.Button()
        Me.btn_8_СохранитьДанные = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lbl_CaptionForm = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lbl_Лесничество = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbox_Лесничество = New System.Windows.Forms.ComboBox()
        Me.txtbox_НомерДоговора = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.datepicker_ДатаДоговора = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbox_Лесопользователь = New System.Windows.Forms.ComboBox()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.btn_0_СохранитьДанные = New System.Windows.Forms.Button()
        Me.btn_ИнфоЛесопользователь = New System.Windows.Forms.Button()
        Me.btn_ДобавитьЛесопользователь = New System.Windows.Forms.Button()
        Me.btn_ReportContract = New System.Windows.Forms.Button()
        Me.btn_Контроль_Все = New System.Windows.Forms.Button()
        Me.tbLayout_01_Main = New System.Windows.Forms.TableLayoutPanel()
        Me.tabcntrl_Pages.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tablelayout_01.SuspendLayout()
        Me.tbllayoutpanel_0_ОбщиеСведения.SuspendLayout()
        Me.pnl_ДальГа.SuspendLayout()
        Me.tblPanel_Дальга.SuspendLayout()
        Me.tblPanel_Old.SuspendLayout()
        Me.TableLayoutPanel_1_ВидИспользования.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.tbLayout_01.SuspendLayout()
        Me.tbLayout_02.SuspendLayout()
        CType(Me.dtGrid_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        CType(Me.VolumesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.dtGrid_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        CType(Me.dtGrid_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        CType(Me.dtGrid_6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.TableLayoutPanel16.SuspendLayout()
        CType(Me.dtGrid_7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel17.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TableLayoutPanel18.SuspendLayout()
        Me.TableLayoutPanel19.SuspendLayout()
        CType(Me.dtGrid_8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel20.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tbLayout_01_Main.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabcntrl_Pages
        '
        Me.tbLayout_01_Main.SetColumnSpan(Me.tabcntrl_Pages, 3)
        Me.tabcntrl_Pages.Controls.Add(Me.TabPage7)
        Me.tabcntrl_Pages.Controls.Add(Me.TabPage8)
        Me.tabcntrl_Pages.Controls.Add(Me.TabPage6)
        Me.tabcntrl_Pages.Controls.Add(Me.TabPage3)
        Me.tabcntrl_Pages.Controls.Add(Me.TabPage1)
        Me.tabcntrl_Pages.Controls.Add(Me.TabPage2)
        Me.tabcntrl_Pages.Controls.Add(Me.TabPage4)
        Me.tabcntrl_Pages.Controls.Add(Me.TabPage5)
        Me.tabcntrl_Pages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabcntrl_Pages.Location = New System.Drawing.Point(18, 147)
        Me.tabcntrl_Pages.Name = "tabcntrl_Pages"
        Me.tabcntrl_Pages.SelectedIndex = 0
        Me.tabcntrl_Pages.Size = New System.Drawing.Size(1206, 739)
        Me.tabcntrl_Pages.TabIndex = 4
        Me.tabcntrl_Pages.Tag = "3"
        '
        'TabPage7
        '
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.AutoScrollMinSize = New System.Drawing.Size(0, 600)
        Me.TabPage7.Controls.Add(Me.Panel1)
        Me.TabPage7.Location = New System.Drawing.Point(4, 23)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(1198, 712)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "1. Общие сведения"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.tablelayout_01)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1192, 706)
        Me.Panel1.TabIndex = 1
        '
        'tablelayout_01
        '
        Me.tablelayout_01.ColumnCount = 5
        Me.tablelayout_01.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 214.0!))
        Me.tablelayout_01.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tablelayout_01.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.tablelayout_01.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tablelayout_01.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tablelayout_01.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tablelayout_01.Controls.Add(Me.tbllayoutpanel_0_ОбщиеСведения, 0, 1)
        Me.tablelayout_01.Controls.Add(Me.TableLayoutPanel_1_ВидИспользования, 2, 1)
        Me.tablelayout_01.Controls.Add(Me.Label4, 0, 0)
        Me.tablelayout_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tablelayout_01.Location = New System.Drawing.Point(0, 0)
        Me.tablelayout_01.Name = "tablelayout_01"
        Me.tablelayout_01.RowCount = 19
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tablelayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tablelayout_01.Size = New System.Drawing.Size(1192, 706)
        Me.tablelayout_01.TabIndex = 0
        '
        'tbllayoutpanel_0_ОбщиеСведения
        '
        Me.tbllayoutpanel_0_ОбщиеСведения.ColumnCount = 3
        Me.tablelayout_01.SetColumnSpan(Me.tbllayoutpanel_0_ОбщиеСведения, 2)
        Me.tbllayoutpanel_0_ОбщиеСведения.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 286.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 99.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.Label6, 0, 0)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.checkbox_Возобновлен, 1, 9)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.datepicker_ДатаПоложЗакл, 1, 20)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.Label21, 0, 20)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.cmbox_РазработчОсвоен, 1, 19)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.Label20, 0, 19)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.datepicker_СрокОсвоен, 1, 18)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.Label19, 0, 18)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.chbox_ПроектОсвоен, 1, 17)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.Label15, 0, 14)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.Label18, 0, 17)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.Label17, 0, 16)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.datepicker_ДатаАктПриема, 1, 15)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.Label16, 0, 15)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.txtbox_НомерАктаПриема, 1, 14)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.datepicker_ДатаГосРег, 1, 12)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.Label7, 0, 1)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.Label14, 0, 12)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.Label13, 0, 11)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.txtbox_НомерГосРегистр, 1, 11)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.cmbox_СрокДействия, 1, 8)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.Label11, 0, 8)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.Label10, 0, 7)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.cmbox_ВидПользования, 1, 7)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.cmbox_ОснованиеПредоставления, 1, 4)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.txtbox_Местоположение, 1, 0)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.txtbox_КадастрНомер, 1, 1)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.txtbox_НомерГЛР, 1, 2)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.Label12, 0, 10)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.btn_Очист_ДатаГосРег, 2, 12)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.btn_Очист_ДатаАктПриема, 2, 15)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.btn_Очист_datepicker_СрокОсвоен, 2, 18)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.btn_Очист_datepicker_ДатаПоложЗакл, 2, 20)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.pnl_ДальГа, 0, 3)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.Label8, 0, 2)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.Label49, 0, 9)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.Label50, 0, 5)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.checkbox_ЗаключенНовСрок, 1, 5)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.tblPanel_Old, 0, 6)
        Me.tbllayoutpanel_0_ОбщиеСведения.Controls.Add(Me.Label9, 0, 4)
        Me.tbllayoutpanel_0_ОбщиеСведения.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbllayoutpanel_0_ОбщиеСведения.Location = New System.Drawing.Point(0, 40)
        Me.tbllayoutpanel_0_ОбщиеСведения.Margin = New System.Windows.Forms.Padding(0)
        Me.tbllayoutpanel_0_ОбщиеСведения.Name = "tbllayoutpanel_0_ОбщиеСведения"
        Me.tbllayoutpanel_0_ОбщиеСведения.RowCount = 22
        Me.tablelayout_01.SetRowSpan(Me.tbllayoutpanel_0_ОбщиеСведения, 18)
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 6.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbllayoutpanel_0_ОбщиеСведения.Size = New System.Drawing.Size(628, 666)
        Me.tbllayoutpanel_0_ОбщиеСведения.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(280, 54)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Местоположение участка (участковые лесничества, номера кварталов и выделов) *"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'checkbox_Возобновлен
        '
        Me.checkbox_Возобновлен.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.checkbox_Возобновлен.AutoSize = True
        Me.checkbox_Возобновлен.Location = New System.Drawing.Point(289, 340)
        Me.checkbox_Возобновлен.Name = "checkbox_Возобновлен"
        Me.checkbox_Возобновлен.Size = New System.Drawing.Size(15, 38)
        Me.checkbox_Возобновлен.TabIndex = 17
        Me.checkbox_Возобновлен.UseVisualStyleBackColor = True
        '
        'datepicker_ДатаПоложЗакл
        '
        Me.datepicker_ДатаПоложЗакл.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.datepicker_ДатаПоложЗакл.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.datepicker_ДатаПоложЗакл.Location = New System.Drawing.Point(289, 634)
        Me.datepicker_ДатаПоложЗакл.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.datepicker_ДатаПоложЗакл.Name = "datepicker_ДатаПоложЗакл"
        Me.datepicker_ДатаПоложЗакл.Size = New System.Drawing.Size(93, 22)
        Me.datepicker_ДатаПоложЗакл.TabIndex = 5
        Me.datepicker_ДатаПоложЗакл.TabStop = False
        Me.datepicker_ДатаПоложЗакл.Value = New Date(2016, 3, 28, 12, 18, 19, 0)
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(3, 631)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(280, 28)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "Дата выдачи положительного заключения гос. экспертизы" & vbCrLf & vbCrLf
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbox_РазработчОсвоен
        '
        Me.cmbox_РазработчОсвоен.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbox_РазработчОсвоен.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.tbllayoutpanel_0_ОбщиеСведения.SetColumnSpan(Me.cmbox_РазработчОсвоен, 2)
        Me.cmbox_РазработчОсвоен.FormattingEnabled = True
        Me.cmbox_РазработчОсвоен.Location = New System.Drawing.Point(289, 606)
        Me.cmbox_РазработчОсвоен.Name = "cmbox_РазработчОсвоен"
        Me.cmbox_РазработчОсвоен.Size = New System.Drawing.Size(336, 22)
        Me.cmbox_РазработчОсвоен.TabIndex = 7
        Me.cmbox_РазработчОсвоен.TabStop = False
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(3, 603)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(280, 28)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "Разработчик проекта освоения лесов" & vbCrLf
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'datepicker_СрокОсвоен
        '
        Me.datepicker_СрокОсвоен.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.datepicker_СрокОсвоен.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.datepicker_СрокОсвоен.Location = New System.Drawing.Point(289, 578)
        Me.datepicker_СрокОсвоен.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.datepicker_СрокОсвоен.Name = "datepicker_СрокОсвоен"
        Me.datepicker_СрокОсвоен.Size = New System.Drawing.Size(93, 22)
        Me.datepicker_СрокОсвоен.TabIndex = 5
        Me.datepicker_СрокОсвоен.TabStop = False
        Me.datepicker_СрокОсвоен.Value = New Date(2016, 3, 28, 12, 18, 19, 0)
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(3, 575)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(280, 28)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Срок действия проекта освоения лесов" & vbCrLf
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chbox_ПроектОсвоен
        '
        Me.chbox_ПроектОсвоен.AutoSize = True
        Me.chbox_ПроектОсвоен.Location = New System.Drawing.Point(289, 550)
        Me.chbox_ПроектОсвоен.Name = "chbox_ПроектОсвоен"
        Me.chbox_ПроектОсвоен.Size = New System.Drawing.Size(15, 14)
        Me.chbox_ПроектОсвоен.TabIndex = 16
        Me.chbox_ПроектОсвоен.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 467)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(280, 28)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Номер акта приема-передачи лесного участка" & vbCrLf & vbCrLf
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(3, 547)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(280, 28)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Наличие проекта освоения лесов"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label17.AutoSize = True
        Me.tbllayoutpanel_0_ОбщиеСведения.SetColumnSpan(Me.Label17, 2)
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label17.Location = New System.Drawing.Point(3, 523)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(379, 24)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Сведения о проекте освоения лесов"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'datepicker_ДатаАктПриема
        '
        Me.datepicker_ДатаАктПриема.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.datepicker_ДатаАктПриема.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.datepicker_ДатаАктПриема.Location = New System.Drawing.Point(289, 498)
        Me.datepicker_ДатаАктПриема.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.datepicker_ДатаАктПриема.Name = "datepicker_ДатаАктПриема"
        Me.datepicker_ДатаАктПриема.Size = New System.Drawing.Size(93, 22)
        Me.datepicker_ДатаАктПриема.TabIndex = 15
        Me.datepicker_ДатаАктПриема.Value = New Date(2016, 3, 28, 12, 18, 19, 0)
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 495)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(280, 28)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Дата акта приема-передачи лесного участка" & vbCrLf & vbCrLf
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtbox_НомерАктаПриема
        '
        Me.txtbox_НомерАктаПриема.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbllayoutpanel_0_ОбщиеСведения.SetColumnSpan(Me.txtbox_НомерАктаПриема, 2)
        Me.txtbox_НомерАктаПриема.Location = New System.Drawing.Point(289, 470)
        Me.txtbox_НомерАктаПриема.Name = "txtbox_НомерАктаПриема"
        Me.txtbox_НомерАктаПриема.Size = New System.Drawing.Size(336, 22)
        Me.txtbox_НомерАктаПриема.TabIndex = 14
        '
        'datepicker_ДатаГосРег
        '
        Me.datepicker_ДатаГосРег.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.datepicker_ДатаГосРег.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.datepicker_ДатаГосРег.Location = New System.Drawing.Point(289, 436)
        Me.datepicker_ДатаГосРег.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.datepicker_ДатаГосРег.Name = "datepicker_ДатаГосРег"
        Me.datepicker_ДатаГосРег.Size = New System.Drawing.Size(93, 22)
        Me.datepicker_ДатаГосРег.TabIndex = 13
        Me.datepicker_ДатаГосРег.Value = New Date(2016, 4, 6, 0, 0, 0, 0)
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(280, 28)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Кадастровый номер лесного участка *"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 433)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(280, 28)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Дата государственной регистрации договора/решения" & vbCrLf
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 405)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(280, 28)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Номер государственной регистрации договора" & vbCrLf & "/решения" & vbCrLf
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtbox_НомерГосРегистр
        '
        Me.txtbox_НомерГосРегистр.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbllayoutpanel_0_ОбщиеСведения.SetColumnSpan(Me.txtbox_НомерГосРегистр, 2)
        Me.txtbox_НомерГосРегистр.Location = New System.Drawing.Point(289, 408)
        Me.txtbox_НомерГосРегистр.Name = "txtbox_НомерГосРегистр"
        Me.txtbox_НомерГосРегистр.Size = New System.Drawing.Size(336, 22)
        Me.txtbox_НомерГосРегистр.TabIndex = 12
        '
        'cmbox_СрокДействия
        '
        Me.cmbox_СрокДействия.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbox_СрокДействия.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbox_СрокДействия.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.tbllayoutpanel_0_ОбщиеСведения.SetColumnSpan(Me.cmbox_СрокДействия, 2)
        Me.cmbox_СрокДействия.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbox_СрокДействия.FormattingEnabled = True
        Me.cmbox_СрокДействия.Location = New System.Drawing.Point(289, 312)
        Me.cmbox_СрокДействия.Name = "cmbox_СрокДействия"
        Me.cmbox_СрокДействия.Size = New System.Drawing.Size(336, 22)
        Me.cmbox_СрокДействия.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 309)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(280, 28)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Срок действия договора/решения*"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 281)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(280, 28)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Вид права пользования*"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbox_ВидПользования
        '
        Me.cmbox_ВидПользования.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbox_ВидПользования.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbox_ВидПользования.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.tbllayoutpanel_0_ОбщиеСведения.SetColumnSpan(Me.cmbox_ВидПользования, 2)
        Me.cmbox_ВидПользования.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbox_ВидПользования.FormattingEnabled = True
        Me.cmbox_ВидПользования.Location = New System.Drawing.Point(289, 284)
        Me.cmbox_ВидПользования.Name = "cmbox_ВидПользования"
        Me.cmbox_ВидПользования.Size = New System.Drawing.Size(336, 22)
        Me.cmbox_ВидПользования.TabIndex = 10
        '
        'cmbox_ОснованиеПредоставления
        '
        Me.cmbox_ОснованиеПредоставления.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbox_ОснованиеПредоставления.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbox_ОснованиеПредоставления.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.tbllayoutpanel_0_ОбщиеСведения.SetColumnSpan(Me.cmbox_ОснованиеПредоставления, 2)
        Me.cmbox_ОснованиеПредоставления.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbox_ОснованиеПредоставления.FormattingEnabled = True
        Me.cmbox_ОснованиеПредоставления.Location = New System.Drawing.Point(289, 145)
        Me.cmbox_ОснованиеПредоставления.Name = "cmbox_ОснованиеПредоставления"
        Me.cmbox_ОснованиеПредоставления.Size = New System.Drawing.Size(336, 22)
        Me.cmbox_ОснованиеПредоставления.TabIndex = 9
        '
        'txtbox_Местоположение
        '
        Me.txtbox_Местоположение.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbllayoutpanel_0_ОбщиеСведения.SetColumnSpan(Me.txtbox_Местоположение, 2)
        Me.txtbox_Местоположение.Location = New System.Drawing.Point(289, 3)
        Me.txtbox_Местоположение.Multiline = True
        Me.txtbox_Местоположение.Name = "txtbox_Местоположение"
        Me.txtbox_Местоположение.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtbox_Местоположение.Size = New System.Drawing.Size(336, 48)
        Me.txtbox_Местоположение.TabIndex = 6
        '
        'txtbox_КадастрНомер
        '
        Me.txtbox_КадастрНомер.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbllayoutpanel_0_ОбщиеСведения.SetColumnSpan(Me.txtbox_КадастрНомер, 2)
        Me.txtbox_КадастрНомер.Location = New System.Drawing.Point(289, 57)
        Me.txtbox_КадастрНомер.Name = "txtbox_КадастрНомер"
        Me.txtbox_КадастрНомер.Size = New System.Drawing.Size(336, 22)
        Me.txtbox_КадастрНомер.TabIndex = 7
        '
        'txtbox_НомерГЛР
        '
        Me.txtbox_НомерГЛР.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtbox_НомерГЛР.Location = New System.Drawing.Point(289, 85)
        Me.txtbox_НомерГЛР.Name = "txtbox_НомерГЛР"
        Me.txtbox_НомерГЛР.Size = New System.Drawing.Size(93, 22)
        Me.txtbox_НомерГЛР.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label12.AutoSize = True
        Me.tbllayoutpanel_0_ОбщиеСведения.SetColumnSpan(Me.Label12, 2)
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 381)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(379, 24)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Государственная регистрация договора" & vbCrLf
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btn_Очист_ДатаГосРег
        '
        Me.btn_Очист_ДатаГосРег.Location = New System.Drawing.Point(388, 436)
        Me.btn_Очист_ДатаГосРег.Name = "btn_Очист_ДатаГосРег"
        Me.btn_Очист_ДатаГосРег.Size = New System.Drawing.Size(75, 22)
        Me.btn_Очист_ДатаГосРег.TabIndex = 9
        Me.btn_Очист_ДатаГосРег.TabStop = False
        Me.btn_Очист_ДатаГосРег.Tag = "0"
        Me.btn_Очист_ДатаГосРег.Text = "X"
        Me.btn_Очист_ДатаГосРег.UseVisualStyleBackColor = True
        '
        'btn_Очист_ДатаАктПриема
        '
        Me.btn_Очист_ДатаАктПриема.Location = New System.Drawing.Point(388, 498)
        Me.btn_Очист_ДатаАктПриема.Name = "btn_Очист_ДатаАктПриема"
        Me.btn_Очист_ДатаАктПриема.Size = New System.Drawing.Size(75, 22)
        Me.btn_Очист_ДатаАктПриема.TabIndex = 9
        Me.btn_Очист_ДатаАктПриема.TabStop = False
        Me.btn_Очист_ДатаАктПриема.Tag = "1"
        Me.btn_Очист_ДатаАктПриема.Text = "X"
        Me.btn_Очист_ДатаАктПриема.UseVisualStyleBackColor = True
        '
        'btn_Очист_datepicker_СрокОсвоен
        '
        Me.btn_Очист_datepicker_СрокОсвоен.Location = New System.Drawing.Point(388, 578)
        Me.btn_Очист_datepicker_СрокОсвоен.Name = "btn_Очист_datepicker_СрокОсвоен"
        Me.btn_Очист_datepicker_СрокОсвоен.Size = New System.Drawing.Size(75, 22)
        Me.btn_Очист_datepicker_СрокОсвоен.TabIndex = 9
        Me.btn_Очист_datepicker_СрокОсвоен.TabStop = False
        Me.btn_Очист_datepicker_СрокОсвоен.Tag = "2"
        Me.btn_Очист_datepicker_СрокОсвоен.Text = "X"
        Me.btn_Очист_datepicker_СрокОсвоен.UseVisualStyleBackColor = True
        '
        'btn_Очист_datepicker_ДатаПоложЗакл
        '
        Me.btn_Очист_datepicker_ДатаПоложЗакл.Location = New System.Drawing.Point(388, 634)
        Me.btn_Очист_datepicker_ДатаПоложЗакл.Name = "btn_Очист_datepicker_ДатаПоложЗакл"
        Me.btn_Очист_datepicker_ДатаПоложЗакл.Size = New System.Drawing.Size(75, 22)
        Me.btn_Очист_datepicker_ДатаПоложЗакл.TabIndex = 9
        Me.btn_Очист_datepicker_ДатаПоложЗакл.TabStop = False
        Me.btn_Очист_datepicker_ДатаПоложЗакл.Tag = "3"
        Me.btn_Очист_datepicker_ДатаПоложЗакл.Text = "X"
        Me.btn_Очист_datepicker_ДатаПоложЗакл.UseVisualStyleBackColor = True
        '
        'pnl_ДальГа
        '
        Me.tbllayoutpanel_0_ОбщиеСведения.SetColumnSpan(Me.pnl_ДальГа, 3)
        Me.pnl_ДальГа.Controls.Add(Me.tblPanel_Дальга)
        Me.pnl_ДальГа.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_ДальГа.Location = New System.Drawing.Point(0, 110)
        Me.pnl_ДальГа.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.pnl_ДальГа.Name = "pnl_ДальГа"
        Me.pnl_ДальГа.Size = New System.Drawing.Size(628, 29)
        Me.pnl_ДальГа.TabIndex = 17
        '
        'tblPanel_Дальга
        '
        Me.tblPanel_Дальга.BackColor = System.Drawing.Color.Transparent
        Me.tblPanel_Дальга.ColumnCount = 4
        Me.tblPanel_Дальга.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 286.0!))
        Me.tblPanel_Дальга.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblPanel_Дальга.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 226.0!))
        Me.tblPanel_Дальга.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.tblPanel_Дальга.Controls.Add(Me.Label48, 0, 0)
        Me.tblPanel_Дальга.Controls.Add(Me.checkbox_ДальГа, 1, 0)
        Me.tblPanel_Дальга.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblPanel_Дальга.Location = New System.Drawing.Point(0, 0)
        Me.tblPanel_Дальга.Name = "tblPanel_Дальга"
        Me.tblPanel_Дальга.RowCount = 1
        Me.tblPanel_Дальга.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblPanel_Дальга.Size = New System.Drawing.Size(628, 29)
        Me.tblPanel_Дальга.TabIndex = 0
        '
        'Label48
        '
        Me.Label48.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(3, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(280, 29)
        Me.Label48.TabIndex = 4
        Me.Label48.Text = "Договор заключен в рамках реализации Федерального закона от 01.05.2016 №119-Ф3"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'checkbox_ДальГа
        '
        Me.checkbox_ДальГа.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.checkbox_ДальГа.AutoSize = True
        Me.checkbox_ДальГа.Location = New System.Drawing.Point(289, 3)
        Me.checkbox_ДальГа.Name = "checkbox_ДальГа"
        Me.checkbox_ДальГа.Size = New System.Drawing.Size(15, 23)
        Me.checkbox_ДальГа.TabIndex = 17
        Me.checkbox_ДальГа.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(280, 28)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Номер учетной записи в ГЛР"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label49
        '
        Me.Label49.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(3, 337)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(280, 44)
        Me.Label49.TabIndex = 4
        Me.Label49.Text = "Возобновлен на неопределенный срок (ч.2ст.621 ГК РФ)"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(3, 172)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(280, 29)
        Me.Label50.TabIndex = 4
        Me.Label50.Text = "Договор заключен на новый срок без проведения торгов (ст.74 ЛК РФ)"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'checkbox_ЗаключенНовСрок
        '
        Me.checkbox_ЗаключенНовСрок.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.checkbox_ЗаключенНовСрок.AutoSize = True
        Me.checkbox_ЗаключенНовСрок.Location = New System.Drawing.Point(289, 175)
        Me.checkbox_ЗаключенНовСрок.Name = "checkbox_ЗаключенНовСрок"
        Me.checkbox_ЗаключенНовСрок.Size = New System.Drawing.Size(15, 23)
        Me.checkbox_ЗаключенНовСрок.TabIndex = 17
        Me.checkbox_ЗаключенНовСрок.UseVisualStyleBackColor = True
        '
        'tblPanel_Old
        '
        Me.tblPanel_Old.BackColor = System.Drawing.Color.LightGray
        Me.tblPanel_Old.ColumnCount = 4
        Me.tbllayoutpanel_0_ОбщиеСведения.SetColumnSpan(Me.tblPanel_Old, 3)
        Me.tblPanel_Old.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 61.11111!))
        Me.tblPanel_Old.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 29.05983!))
        Me.tblPanel_Old.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.84252!))
        Me.tblPanel_Old.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 205.0!))
        Me.tblPanel_Old.Controls.Add(Me.btn_AddOldContract, 3, 0)
        Me.tblPanel_Old.Controls.Add(Me.Label51, 0, 0)
        Me.tblPanel_Old.Controls.Add(Me.Label52, 0, 1)
        Me.tblPanel_Old.Controls.Add(Me.Label53, 0, 2)
        Me.tblPanel_Old.Controls.Add(Me.txtbox_НомерДоговораСтар, 1, 0)
        Me.tblPanel_Old.Controls.Add(Me.datepicker_ДатаДоговораСтар, 1, 1)
        Me.tblPanel_Old.Controls.Add(Me.cmbox_ОснованиеПредСтар, 1, 2)
        Me.tblPanel_Old.Controls.Add(Me.btn_Очист_ДатаДоговораСтар, 2, 1)
        Me.tblPanel_Old.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblPanel_Old.Location = New System.Drawing.Point(0, 201)
        Me.tblPanel_Old.Margin = New System.Windows.Forms.Padding(0)
        Me.tblPanel_Old.Name = "tblPanel_Old"
        Me.tblPanel_Old.RowCount = 3
        Me.tblPanel_Old.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tblPanel_Old.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tblPanel_Old.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tblPanel_Old.Size = New System.Drawing.Size(628, 80)
        Me.tblPanel_Old.TabIndex = 18
        '
        'btn_AddOldContract
        '
        Me.btn_AddOldContract.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btn_AddOldContract.Location = New System.Drawing.Point(424, 13)
        Me.btn_AddOldContract.Name = "btn_AddOldContract"
        Me.tblPanel_Old.SetRowSpan(Me.btn_AddOldContract, 3)
        Me.btn_AddOldContract.Size = New System.Drawing.Size(201, 54)
        Me.btn_AddOldContract.TabIndex = 9
        Me.btn_AddOldContract.TabStop = False
        Me.btn_AddOldContract.Tag = "0"
        Me.btn_AddOldContract.Text = "Выбрать"
        Me.btn_AddOldContract.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(3, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(252, 26)
        Me.Label51.TabIndex = 1
        Me.Label51.Text = "Номер договора (предыдущий)*"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label52
        '
        Me.Label52.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(3, 26)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(252, 26)
        Me.Label52.TabIndex = 1
        Me.Label52.Text = "Дата договора (предыдущий)*"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label53
        '
        Me.Label53.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(3, 52)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(252, 28)
        Me.Label53.TabIndex = 1
        Me.Label53.Text = "Основание предоставления (предыдущий)*"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtbox_НомерДоговораСтар
        '
        Me.txtbox_НомерДоговораСтар.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tblPanel_Old.SetColumnSpan(Me.txtbox_НомерДоговораСтар, 2)
        Me.txtbox_НомерДоговораСтар.Location = New System.Drawing.Point(261, 3)
        Me.txtbox_НомерДоговораСтар.Name = "txtbox_НомерДоговораСтар"
        Me.txtbox_НомерДоговораСтар.Size = New System.Drawing.Size(157, 22)
        Me.txtbox_НомерДоговораСтар.TabIndex = 2
        '
        'datepicker_ДатаДоговораСтар
        '
        Me.datepicker_ДатаДоговораСтар.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.datepicker_ДатаДоговораСтар.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.datepicker_ДатаДоговораСтар.Location = New System.Drawing.Point(261, 29)
        Me.datepicker_ДатаДоговораСтар.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.datepicker_ДатаДоговораСтар.Name = "datepicker_ДатаДоговораСтар"
        Me.datepicker_ДатаДоговораСтар.Size = New System.Drawing.Size(116, 22)
        Me.datepicker_ДатаДоговораСтар.TabIndex = 13
        Me.datepicker_ДатаДоговораСтар.Value = New Date(2016, 4, 6, 0, 0, 0, 0)
        '
        'cmbox_ОснованиеПредСтар
        '
        Me.cmbox_ОснованиеПредСтар.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbox_ОснованиеПредСтар.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbox_ОснованиеПредСтар.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.tblPanel_Old.SetColumnSpan(Me.cmbox_ОснованиеПредСтар, 2)
        Me.cmbox_ОснованиеПредСтар.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbox_ОснованиеПредСтар.FormattingEnabled = True
        Me.cmbox_ОснованиеПредСтар.Location = New System.Drawing.Point(261, 55)
        Me.cmbox_ОснованиеПредСтар.Name = "cmbox_ОснованиеПредСтар"
        Me.cmbox_ОснованиеПредСтар.Size = New System.Drawing.Size(157, 22)
        Me.cmbox_ОснованиеПредСтар.TabIndex = 9
        '
        'btn_Очист_ДатаДоговораСтар
        '
        Me.btn_Очист_ДатаДоговораСтар.Location = New System.Drawing.Point(383, 29)
        Me.btn_Очист_ДатаДоговораСтар.Name = "btn_Очист_ДатаДоговораСтар"
        Me.btn_Очист_ДатаДоговораСтар.Size = New System.Drawing.Size(35, 20)
        Me.btn_Очист_ДатаДоговораСтар.TabIndex = 9
        Me.btn_Очист_ДатаДоговораСтар.TabStop = False
        Me.btn_Очист_ДатаДоговораСтар.Tag = "0"
        Me.btn_Очист_ДатаДоговораСтар.Text = "X"
        Me.btn_Очист_ДатаДоговораСтар.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 142)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(280, 30)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Основание предоставления участка*"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TableLayoutPanel_1_ВидИспользования
        '
        Me.TableLayoutPanel_1_ВидИспользования.ColumnCount = 2
        Me.tablelayout_01.SetColumnSpan(Me.TableLayoutPanel_1_ВидИспользования, 2)
        Me.TableLayoutPanel_1_ВидИспользования.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_1_ВидИспользования.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemCheckBox19000, 1, 19)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemLabel19000, 0, 19)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemLabel01000, 0, 1)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemLabel02000, 0, 2)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemLabel03000, 0, 3)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemLabel04000, 0, 4)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemLabel05000, 0, 5)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemLabel06000, 0, 6)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemLabel07000, 0, 7)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemLabel08000, 0, 8)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemLabel09000, 0, 9)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemLabel10000, 0, 10)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemLabel12000, 0, 12)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemLabel14000, 0, 14)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemLabel15000, 0, 15)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemLabel16000, 0, 16)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemLabel17000, 0, 17)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemLabel18000, 0, 18)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemLabel13000, 0, 13)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemLabel11000, 0, 11)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.Label5, 0, 0)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemCheckBox01000, 1, 1)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemCheckBox02000, 1, 2)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemCheckBox03000, 1, 3)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemCheckBox05000, 1, 5)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemCheckBox07000, 1, 7)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemCheckBox06000, 1, 6)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemCheckBox04000, 1, 4)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemCheckBox08000, 1, 8)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemCheckBox09000, 1, 9)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemCheckBox10000, 1, 10)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemCheckBox11000, 1, 11)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemCheckBox12000, 1, 12)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemCheckBox13000, 1, 13)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemCheckBox14000, 1, 14)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemCheckBox15000, 1, 15)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemCheckBox16000, 1, 16)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemCheckBox17000, 1, 17)
        Me.TableLayoutPanel_1_ВидИспользования.Controls.Add(Me.ItemCheckBox18000, 1, 18)
        Me.TableLayoutPanel_1_ВидИспользования.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel_1_ВидИспользования.Location = New System.Drawing.Point(631, 43)
        Me.TableLayoutPanel_1_ВидИспользования.Name = "TableLayoutPanel_1_ВидИспользования"
        Me.TableLayoutPanel_1_ВидИспользования.RowCount = 21
        Me.tablelayout_01.SetRowSpan(Me.TableLayoutPanel_1_ВидИспользования, 18)
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.TableLayoutPanel_1_ВидИспользования.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_1_ВидИспользования.Size = New System.Drawing.Size(533, 660)
        Me.TableLayoutPanel_1_ВидИспользования.TabIndex = 10
        '
        'ItemCheckBox19000
        '
        Me.ItemCheckBox19000.AutoSize = True
        Me.ItemCheckBox19000.Enabled = False
        Me.ItemCheckBox19000.Location = New System.Drawing.Point(510, 471)
        Me.ItemCheckBox19000.Name = "ItemCheckBox19000"
        Me.ItemCheckBox19000.Size = New System.Drawing.Size(15, 14)
        Me.ItemCheckBox19000.TabIndex = 14
        Me.ItemCheckBox19000.TabStop = False
        Me.ItemCheckBox19000.UseVisualStyleBackColor = True
        '
        'ItemLabel19000
        '
        Me.ItemLabel19000.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ItemLabel19000.AutoSize = True
        Me.ItemLabel19000.Location = New System.Drawing.Point(3, 468)
        Me.ItemLabel19000.Name = "ItemLabel19000"
        Me.ItemLabel19000.Size = New System.Drawing.Size(501, 44)
        Me.ItemLabel19000.TabIndex = 13
        Me.ItemLabel19000.Text = " - иные виды, определенные в соответствии с частью 6 статьи 8 Федерального закона от 01.05.2016 № 119-ФЗ"
        '
        'ItemLabel01000
        '
        Me.ItemLabel01000.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ItemLabel01000.AutoSize = True
        Me.ItemLabel01000.Location = New System.Drawing.Point(3, 42)
        Me.ItemLabel01000.Name = "ItemLabel01000"
        Me.ItemLabel01000.Size = New System.Drawing.Size(501, 20)
        Me.ItemLabel01000.TabIndex = 4
        Me.ItemLabel01000.Text = "- заготовка древесины "
        Me.ItemLabel01000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemLabel02000
        '
        Me.ItemLabel02000.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ItemLabel02000.AutoSize = True
        Me.ItemLabel02000.Location = New System.Drawing.Point(3, 62)
        Me.ItemLabel02000.Name = "ItemLabel02000"
        Me.ItemLabel02000.Size = New System.Drawing.Size(501, 20)
        Me.ItemLabel02000.TabIndex = 4
        Me.ItemLabel02000.Text = "- заготовка живицы "
        Me.ItemLabel02000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemLabel03000
        '
        Me.ItemLabel03000.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ItemLabel03000.AutoSize = True
        Me.ItemLabel03000.Location = New System.Drawing.Point(3, 82)
        Me.ItemLabel03000.Name = "ItemLabel03000"
        Me.ItemLabel03000.Size = New System.Drawing.Size(501, 20)
        Me.ItemLabel03000.TabIndex = 4
        Me.ItemLabel03000.Text = "- заготовка и сбор недревесных лесных ресурсов "
        Me.ItemLabel03000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemLabel04000
        '
        Me.ItemLabel04000.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ItemLabel04000.AutoSize = True
        Me.ItemLabel04000.Location = New System.Drawing.Point(3, 102)
        Me.ItemLabel04000.Name = "ItemLabel04000"
        Me.ItemLabel04000.Size = New System.Drawing.Size(501, 20)
        Me.ItemLabel04000.TabIndex = 4
        Me.ItemLabel04000.Text = "- заготовка пищевых лесных ресурсов и сбор лекарственных растений"
        Me.ItemLabel04000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemLabel05000
        '
        Me.ItemLabel05000.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ItemLabel05000.AutoSize = True
        Me.ItemLabel05000.Location = New System.Drawing.Point(3, 122)
        Me.ItemLabel05000.Name = "ItemLabel05000"
        Me.ItemLabel05000.Size = New System.Drawing.Size(501, 20)
        Me.ItemLabel05000.TabIndex = 4
        Me.ItemLabel05000.Text = "- осуществление видов деятельности в сфере охотничьего хозяйства "
        Me.ItemLabel05000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemLabel06000
        '
        Me.ItemLabel06000.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ItemLabel06000.AutoSize = True
        Me.ItemLabel06000.Location = New System.Drawing.Point(3, 142)
        Me.ItemLabel06000.Name = "ItemLabel06000"
        Me.ItemLabel06000.Size = New System.Drawing.Size(501, 20)
        Me.ItemLabel06000.TabIndex = 4
        Me.ItemLabel06000.Text = "- ведение сельского хозяйства "
        Me.ItemLabel06000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemLabel07000
        '
        Me.ItemLabel07000.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ItemLabel07000.AutoSize = True
        Me.ItemLabel07000.Location = New System.Drawing.Point(3, 162)
        Me.ItemLabel07000.Name = "ItemLabel07000"
        Me.ItemLabel07000.Size = New System.Drawing.Size(501, 34)
        Me.ItemLabel07000.TabIndex = 4
        Me.ItemLabel07000.Text = "- осуществление научно-исследовательской деятельности, образовательной деятельности "
        Me.ItemLabel07000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemLabel08000
        '
        Me.ItemLabel08000.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ItemLabel08000.AutoSize = True
        Me.ItemLabel08000.Location = New System.Drawing.Point(3, 196)
        Me.ItemLabel08000.Name = "ItemLabel08000"
        Me.ItemLabel08000.Size = New System.Drawing.Size(501, 20)
        Me.ItemLabel08000.TabIndex = 4
        Me.ItemLabel08000.Text = "- осуществление рекреационной деятельности "
        Me.ItemLabel08000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemLabel09000
        '
        Me.ItemLabel09000.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ItemLabel09000.AutoSize = True
        Me.ItemLabel09000.Location = New System.Drawing.Point(3, 216)
        Me.ItemLabel09000.Name = "ItemLabel09000"
        Me.ItemLabel09000.Size = New System.Drawing.Size(501, 20)
        Me.ItemLabel09000.TabIndex = 4
        Me.ItemLabel09000.Text = "- создание лесных плантаций и их эксплуатация "
        Me.ItemLabel09000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemLabel10000
        '
        Me.ItemLabel10000.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ItemLabel10000.AutoSize = True
        Me.ItemLabel10000.Location = New System.Drawing.Point(3, 236)
        Me.ItemLabel10000.Name = "ItemLabel10000"
        Me.ItemLabel10000.Size = New System.Drawing.Size(501, 34)
        Me.ItemLabel10000.TabIndex = 4
        Me.ItemLabel10000.Text = " - выращивание лесных плодовых, ягодных, декоративных растений, лекарственных растений "
        Me.ItemLabel10000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemLabel12000
        '
        Me.ItemLabel12000.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ItemLabel12000.AutoSize = True
        Me.ItemLabel12000.Location = New System.Drawing.Point(3, 290)
        Me.ItemLabel12000.Name = "ItemLabel12000"
        Me.ItemLabel12000.Size = New System.Drawing.Size(501, 34)
        Me.ItemLabel12000.TabIndex = 4
        Me.ItemLabel12000.Text = " - осуществление геологического изучения недр, разведка и добыча полезных ископаемых" & vbCrLf
        Me.ItemLabel12000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemLabel14000
        '
        Me.ItemLabel14000.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ItemLabel14000.AutoSize = True
        Me.ItemLabel14000.Location = New System.Drawing.Point(3, 368)
        Me.ItemLabel14000.Name = "ItemLabel14000"
        Me.ItemLabel14000.Size = New System.Drawing.Size(501, 20)
        Me.ItemLabel14000.TabIndex = 4
        Me.ItemLabel14000.Text = " - строительство, реконструкция, эксплуатация линейных объектов "
        Me.ItemLabel14000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemLabel15000
        '
        Me.ItemLabel15000.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ItemLabel15000.AutoSize = True
        Me.ItemLabel15000.Location = New System.Drawing.Point(3, 388)
        Me.ItemLabel15000.Name = "ItemLabel15000"
        Me.ItemLabel15000.Size = New System.Drawing.Size(501, 20)
        Me.ItemLabel15000.TabIndex = 4
        Me.ItemLabel15000.Text = " - переработка древесины и иных лесных ресурсов "
        Me.ItemLabel15000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemLabel16000
        '
        Me.ItemLabel16000.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ItemLabel16000.AutoSize = True
        Me.ItemLabel16000.Location = New System.Drawing.Point(3, 408)
        Me.ItemLabel16000.Name = "ItemLabel16000"
        Me.ItemLabel16000.Size = New System.Drawing.Size(501, 20)
        Me.ItemLabel16000.TabIndex = 4
        Me.ItemLabel16000.Text = " - осуществление религиозной деятельности "
        Me.ItemLabel16000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemLabel17000
        '
        Me.ItemLabel17000.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ItemLabel17000.AutoSize = True
        Me.ItemLabel17000.Location = New System.Drawing.Point(3, 428)
        Me.ItemLabel17000.Name = "ItemLabel17000"
        Me.ItemLabel17000.Size = New System.Drawing.Size(501, 20)
        Me.ItemLabel17000.TabIndex = 4
        Me.ItemLabel17000.Text = " - иные виды, определенные в соответствии с частью 2 статьи 6 Лесного кодекса "
        Me.ItemLabel17000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemLabel18000
        '
        Me.ItemLabel18000.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ItemLabel18000.AutoSize = True
        Me.ItemLabel18000.Location = New System.Drawing.Point(3, 448)
        Me.ItemLabel18000.Name = "ItemLabel18000"
        Me.ItemLabel18000.Size = New System.Drawing.Size(501, 20)
        Me.ItemLabel18000.TabIndex = 4
        Me.ItemLabel18000.Text = " - выполнение изыскательских работ "
        Me.ItemLabel18000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemLabel13000
        '
        Me.ItemLabel13000.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ItemLabel13000.AutoSize = True
        Me.ItemLabel13000.Location = New System.Drawing.Point(3, 324)
        Me.ItemLabel13000.Name = "ItemLabel13000"
        Me.ItemLabel13000.Size = New System.Drawing.Size(501, 44)
        Me.ItemLabel13000.TabIndex = 4
        Me.ItemLabel13000.Text = " - строительство и эксплуатация водохранилищ и иных искусственных водных объектов, а также гидротехнических сооружений, морских портов, морских терминалов, речных портов, причалов  "
        Me.ItemLabel13000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemLabel11000
        '
        Me.ItemLabel11000.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ItemLabel11000.AutoSize = True
        Me.ItemLabel11000.Location = New System.Drawing.Point(3, 270)
        Me.ItemLabel11000.Name = "ItemLabel11000"
        Me.ItemLabel11000.Size = New System.Drawing.Size(501, 20)
        Me.ItemLabel11000.TabIndex = 4
        Me.ItemLabel11000.Text = " - выращивание посадочного материала лесных растений (саженцев, сеянцев) "
        Me.ItemLabel11000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(501, 42)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Вид использования лесов (заполняется автоматически после ввода данных на вкладке 3 и 4)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemCheckBox01000
        '
        Me.ItemCheckBox01000.AutoSize = True
        Me.ItemCheckBox01000.Enabled = False
        Me.ItemCheckBox01000.Location = New System.Drawing.Point(510, 45)
        Me.ItemCheckBox01000.Name = "ItemCheckBox01000"
        Me.ItemCheckBox01000.Size = New System.Drawing.Size(15, 14)
        Me.ItemCheckBox01000.TabIndex = 8
        Me.ItemCheckBox01000.TabStop = False
        Me.ItemCheckBox01000.UseVisualStyleBackColor = True
        '
        'ItemCheckBox02000
        '
        Me.ItemCheckBox02000.AutoSize = True
        Me.ItemCheckBox02000.Enabled = False
        Me.ItemCheckBox02000.Location = New System.Drawing.Point(510, 65)
        Me.ItemCheckBox02000.Name = "ItemCheckBox02000"
        Me.ItemCheckBox02000.Size = New System.Drawing.Size(15, 14)
        Me.ItemCheckBox02000.TabIndex = 8
        Me.ItemCheckBox02000.TabStop = False
        Me.ItemCheckBox02000.UseVisualStyleBackColor = True
        '
        'ItemCheckBox03000
        '
        Me.ItemCheckBox03000.AutoSize = True
        Me.ItemCheckBox03000.Enabled = False
        Me.ItemCheckBox03000.Location = New System.Drawing.Point(510, 85)
        Me.ItemCheckBox03000.Name = "ItemCheckBox03000"
        Me.ItemCheckBox03000.Size = New System.Drawing.Size(15, 14)
        Me.ItemCheckBox03000.TabIndex = 8
        Me.ItemCheckBox03000.TabStop = False
        Me.ItemCheckBox03000.UseVisualStyleBackColor = True
        '
        'ItemCheckBox05000
        '
        Me.ItemCheckBox05000.AutoSize = True
        Me.ItemCheckBox05000.Enabled = False
        Me.ItemCheckBox05000.Location = New System.Drawing.Point(510, 125)
        Me.ItemCheckBox05000.Name = "ItemCheckBox05000"
        Me.ItemCheckBox05000.Size = New System.Drawing.Size(15, 14)
        Me.ItemCheckBox05000.TabIndex = 8
        Me.ItemCheckBox05000.TabStop = False
        Me.ItemCheckBox05000.UseVisualStyleBackColor = True
        '
        'ItemCheckBox07000
        '
        Me.ItemCheckBox07000.AutoSize = True
        Me.ItemCheckBox07000.Enabled = False
        Me.ItemCheckBox07000.Location = New System.Drawing.Point(510, 165)
        Me.ItemCheckBox07000.Name = "ItemCheckBox07000"
        Me.ItemCheckBox07000.Size = New System.Drawing.Size(15, 14)
        Me.ItemCheckBox07000.TabIndex = 8
        Me.ItemCheckBox07000.TabStop = False
        Me.ItemCheckBox07000.UseVisualStyleBackColor = True
        '
        'ItemCheckBox06000
        '
        Me.ItemCheckBox06000.AutoSize = True
        Me.ItemCheckBox06000.Enabled = False
        Me.ItemCheckBox06000.Location = New System.Drawing.Point(510, 145)
        Me.ItemCheckBox06000.Name = "ItemCheckBox06000"
        Me.ItemCheckBox06000.Size = New System.Drawing.Size(15, 14)
        Me.ItemCheckBox06000.TabIndex = 8
        Me.ItemCheckBox06000.TabStop = False
        Me.ItemCheckBox06000.UseVisualStyleBackColor = True
        '
        'ItemCheckBox04000
        '
        Me.ItemCheckBox04000.AutoSize = True
        Me.ItemCheckBox04000.Enabled = False
        Me.ItemCheckBox04000.Location = New System.Drawing.Point(510, 105)
        Me.ItemCheckBox04000.Name = "ItemCheckBox04000"
        Me.ItemCheckBox04000.Size = New System.Drawing.Size(15, 14)
        Me.ItemCheckBox04000.TabIndex = 8
        Me.ItemCheckBox04000.TabStop = False
        Me.ItemCheckBox04000.UseVisualStyleBackColor = True
        '
        'ItemCheckBox08000
        '
        Me.ItemCheckBox08000.AutoSize = True
        Me.ItemCheckBox08000.Enabled = False
        Me.ItemCheckBox08000.Location = New System.Drawing.Point(510, 199)
        Me.ItemCheckBox08000.Name = "ItemCheckBox08000"
        Me.ItemCheckBox08000.Size = New System.Drawing.Size(15, 14)
        Me.ItemCheckBox08000.TabIndex = 8
        Me.ItemCheckBox08000.TabStop = False
        Me.ItemCheckBox08000.UseVisualStyleBackColor = True
        '
        'ItemCheckBox09000
        '
        Me.ItemCheckBox09000.AutoSize = True
        Me.ItemCheckBox09000.Enabled = False
        Me.ItemCheckBox09000.Location = New System.Drawing.Point(510, 219)
        Me.ItemCheckBox09000.Name = "ItemCheckBox09000"
        Me.ItemCheckBox09000.Size = New System.Drawing.Size(15, 14)
        Me.ItemCheckBox09000.TabIndex = 8
        Me.ItemCheckBox09000.TabStop = False
        Me.ItemCheckBox09000.UseVisualStyleBackColor = True
        '
        'ItemCheckBox10000
        '
        Me.ItemCheckBox10000.AutoSize = True
        Me.ItemCheckBox10000.Enabled = False
        Me.ItemCheckBox10000.Location = New System.Drawing.Point(510, 239)
        Me.ItemCheckBox10000.Name = "ItemCheckBox10000"
        Me.ItemCheckBox10000.Size = New System.Drawing.Size(15, 14)
        Me.ItemCheckBox10000.TabIndex = 8
        Me.ItemCheckBox10000.TabStop = False
        Me.ItemCheckBox10000.UseVisualStyleBackColor = True
        '
        'ItemCheckBox11000
        '
        Me.ItemCheckBox11000.AutoSize = True
        Me.ItemCheckBox11000.Enabled = False
        Me.ItemCheckBox11000.Location = New System.Drawing.Point(510, 273)
        Me.ItemCheckBox11000.Name = "ItemCheckBox11000"
        Me.ItemCheckBox11000.Size = New System.Drawing.Size(15, 14)
        Me.ItemCheckBox11000.TabIndex = 8
        Me.ItemCheckBox11000.TabStop = False
        Me.ItemCheckBox11000.UseVisualStyleBackColor = True
        '
        'ItemCheckBox12000
        '
        Me.ItemCheckBox12000.AutoSize = True
        Me.ItemCheckBox12000.Enabled = False
        Me.ItemCheckBox12000.Location = New System.Drawing.Point(510, 293)
        Me.ItemCheckBox12000.Name = "ItemCheckBox12000"
        Me.ItemCheckBox12000.Size = New System.Drawing.Size(15, 14)
        Me.ItemCheckBox12000.TabIndex = 8
        Me.ItemCheckBox12000.TabStop = False
        Me.ItemCheckBox12000.UseVisualStyleBackColor = True
        '
        'ItemCheckBox13000
        '
        Me.ItemCheckBox13000.AutoSize = True
        Me.ItemCheckBox13000.Enabled = False
        Me.ItemCheckBox13000.Location = New System.Drawing.Point(510, 327)
        Me.ItemCheckBox13000.Name = "ItemCheckBox13000"
        Me.ItemCheckBox13000.Size = New System.Drawing.Size(15, 14)
        Me.ItemCheckBox13000.TabIndex = 8
        Me.ItemCheckBox13000.TabStop = False
        Me.ItemCheckBox13000.UseVisualStyleBackColor = True
        '
        'ItemCheckBox14000
        '
        Me.ItemCheckBox14000.AutoSize = True
        Me.ItemCheckBox14000.Enabled = False
        Me.ItemCheckBox14000.Location = New System.Drawing.Point(510, 371)
        Me.ItemCheckBox14000.Name = "ItemCheckBox14000"
        Me.ItemCheckBox14000.Size = New System.Drawing.Size(15, 14)
        Me.ItemCheckBox14000.TabIndex = 8
        Me.ItemCheckBox14000.TabStop = False
        Me.ItemCheckBox14000.UseVisualStyleBackColor = True
        '
        'ItemCheckBox15000
        '
        Me.ItemCheckBox15000.AutoSize = True
        Me.ItemCheckBox15000.Enabled = False
        Me.ItemCheckBox15000.Location = New System.Drawing.Point(510, 391)
        Me.ItemCheckBox15000.Name = "ItemCheckBox15000"
        Me.ItemCheckBox15000.Size = New System.Drawing.Size(15, 14)
        Me.ItemCheckBox15000.TabIndex = 8
        Me.ItemCheckBox15000.TabStop = False
        Me.ItemCheckBox15000.UseVisualStyleBackColor = True
        '
        'ItemCheckBox16000
        '
        Me.ItemCheckBox16000.AutoSize = True
        Me.ItemCheckBox16000.Enabled = False
        Me.ItemCheckBox16000.Location = New System.Drawing.Point(510, 411)
        Me.ItemCheckBox16000.Name = "ItemCheckBox16000"
        Me.ItemCheckBox16000.Size = New System.Drawing.Size(15, 14)
        Me.ItemCheckBox16000.TabIndex = 8
        Me.ItemCheckBox16000.TabStop = False
        Me.ItemCheckBox16000.UseVisualStyleBackColor = True
        '
        'ItemCheckBox17000
        '
        Me.ItemCheckBox17000.AutoSize = True
        Me.ItemCheckBox17000.Enabled = False
        Me.ItemCheckBox17000.Location = New System.Drawing.Point(510, 431)
        Me.ItemCheckBox17000.Name = "ItemCheckBox17000"
        Me.ItemCheckBox17000.Size = New System.Drawing.Size(15, 14)
        Me.ItemCheckBox17000.TabIndex = 8
        Me.ItemCheckBox17000.TabStop = False
        Me.ItemCheckBox17000.UseVisualStyleBackColor = True
        '
        'ItemCheckBox18000
        '
        Me.ItemCheckBox18000.AutoSize = True
        Me.ItemCheckBox18000.Enabled = False
        Me.ItemCheckBox18000.Location = New System.Drawing.Point(510, 451)
        Me.ItemCheckBox18000.Name = "ItemCheckBox18000"
        Me.ItemCheckBox18000.Size = New System.Drawing.Size(15, 14)
        Me.ItemCheckBox18000.TabIndex = 8
        Me.ItemCheckBox18000.TabStop = False
        Me.ItemCheckBox18000.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label4.AutoSize = True
        Me.tablelayout_01.SetColumnSpan(Me.Label4, 4)
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1161, 40)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "I. Общие сведения"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.tbLayout_01)
        Me.TabPage8.Location = New System.Drawing.Point(4, 23)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(1198, 712)
        Me.TabPage8.TabIndex = 1
        Me.TabPage8.Text = "2. Характеристика "
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'tbLayout_01
        '
        Me.tbLayout_01.ColumnCount = 4
        Me.tbLayout_01.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tbLayout_01.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbLayout_01.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.tbLayout_01.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tbLayout_01.Controls.Add(Me.tbLayout_02, 1, 2)
        Me.tbLayout_01.Controls.Add(Me.TableLayoutPanel2, 2, 2)
        Me.tbLayout_01.Controls.Add(Me.Label22, 1, 1)
        Me.tbLayout_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbLayout_01.Location = New System.Drawing.Point(3, 3)
        Me.tbLayout_01.Name = "tbLayout_01"
        Me.tbLayout_01.RowCount = 4
        Me.tbLayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tbLayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tbLayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbLayout_01.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tbLayout_01.Size = New System.Drawing.Size(1192, 706)
        Me.tbLayout_01.TabIndex = 1
        '
        'tbLayout_02
        '
        Me.tbLayout_02.ColumnCount = 1
        Me.tbLayout_02.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbLayout_02.Controls.Add(Me.dtGrid_2, 0, 0)
        Me.tbLayout_02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbLayout_02.Location = New System.Drawing.Point(23, 63)
        Me.tbLayout_02.Name = "tbLayout_02"
        Me.tbLayout_02.RowCount = 1
        Me.tbLayout_02.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbLayout_02.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 620.0!))
        Me.tbLayout_02.Size = New System.Drawing.Size(1046, 620)
        Me.tbLayout_02.TabIndex = 0
        '
        'dtGrid_2
        '
        Me.dtGrid_2.AllowUserToAddRows = False
        Me.dtGrid_2.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtGrid_2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dtGrid_2.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dtGrid_2.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dtGrid_2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtGrid_2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dtGrid_2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtGrid_2.DefaultCellStyle = DataGridViewCellStyle3
        Me.dtGrid_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtGrid_2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dtGrid_2.EnableHeadersVisualStyles = False
        Me.dtGrid_2.Location = New System.Drawing.Point(0, 0)
        Me.dtGrid_2.Margin = New System.Windows.Forms.Padding(0)
        Me.dtGrid_2.MultiSelect = False
        Me.dtGrid_2.Name = "dtGrid_2"
        Me.dtGrid_2.RowHeadersVisible = False
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtGrid_2.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dtGrid_2.Size = New System.Drawing.Size(1046, 620)
        Me.dtGrid_2.TabIndex = 0
        Me.dtGrid_2.Tag = "2"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.btn_2_ОчиститьДанные, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.btn_2_СохранитьДанные, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.btn_2_Печать, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.btn_Контроль, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(1075, 63)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 5
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(94, 620)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'btn_2_ОчиститьДанные
        '
        Me.btn_2_ОчиститьДанные.Location = New System.Drawing.Point(3, 123)
        Me.btn_2_ОчиститьДанные.Name = "btn_2_ОчиститьДанные"
        Me.btn_2_ОчиститьДанные.Size = New System.Drawing.Size(88, 48)
        Me.btn_2_ОчиститьДанные.TabIndex = 2
        Me.btn_2_ОчиститьДанные.Tag = "5"
        Me.btn_2_ОчиститьДанные.Text = "Очистить данные"
        Me.btn_2_ОчиститьДанные.UseVisualStyleBackColor = True
        Me.btn_2_ОчиститьДанные.Visible = False
        '
        'btn_2_СохранитьДанные
        '
        Me.btn_2_СохранитьДанные.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn_2_СохранитьДанные.Location = New System.Drawing.Point(3, 63)
        Me.btn_2_СохранитьДанные.Name = "btn_2_СохранитьДанные"
        Me.btn_2_СохранитьДанные.Size = New System.Drawing.Size(88, 54)
        Me.btn_2_СохранитьДанные.TabIndex = 0
        Me.btn_2_СохранитьДанные.Tag = "5"
        Me.btn_2_СохранитьДанные.Text = "Сохранить данные"
        Me.btn_2_СохранитьДанные.UseVisualStyleBackColor = True
        Me.btn_2_СохранитьДанные.Visible = False
        '
        'btn_2_Печать
        '
        Me.btn_2_Печать.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn_2_Печать.Location = New System.Drawing.Point(3, 183)
        Me.btn_2_Печать.Name = "btn_2_Печать"
        Me.btn_2_Печать.Size = New System.Drawing.Size(88, 54)
        Me.btn_2_Печать.TabIndex = 2
        Me.btn_2_Печать.Text = "Печать"
        Me.btn_2_Печать.UseVisualStyleBackColor = True
        Me.btn_2_Печать.Visible = False
        '
        'btn_Контроль
        '
        Me.btn_Контроль.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btn_Контроль.Location = New System.Drawing.Point(3, 3)
        Me.btn_Контроль.Name = "btn_Контроль"
        Me.btn_Контроль.Size = New System.Drawing.Size(88, 54)
        Me.btn_Контроль.TabIndex = 2
        Me.btn_Контроль.Tag = "5"
        Me.btn_Контроль.Text = "Контроль раздела"
        Me.btn_Контроль.UseVisualStyleBackColor = True
        Me.btn_Контроль.Visible = False
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label22.Location = New System.Drawing.Point(23, 26)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(1046, 34)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "II. Характеристика лесного участка и его насаждений"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.TableLayoutPanel7)
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(1198, 712)
        Me.TabPage6.TabIndex = 8
        Me.TabPage6.Text = "3. Ежегодные объемы древесины"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 4
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel9, 1, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel10, 2, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.Label25, 1, 1)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 4
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(1192, 706)
        Me.TableLayoutPanel7.TabIndex = 3
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 1
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.VolumesGrid, 0, 0)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(23, 63)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 620.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(1046, 620)
        Me.TableLayoutPanel9.TabIndex = 0
        '
        'VolumesGrid
        '
        Me.VolumesGrid.AllowUserToAddRows = False
        Me.VolumesGrid.AllowUserToDeleteRows = False
        Me.VolumesGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.VolumesGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VolumesGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.VolumesGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VolumesGrid.DefaultCellStyle = DataGridViewCellStyle6
        Me.VolumesGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VolumesGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.VolumesGrid.EnableHeadersVisualStyles = False
        Me.VolumesGrid.Location = New System.Drawing.Point(0, 0)
        Me.VolumesGrid.Margin = New System.Windows.Forms.Padding(0)
        Me.VolumesGrid.Name = "VolumesGrid"
        Me.VolumesGrid.RowHeadersVisible = False
        Me.VolumesGrid.Size = New System.Drawing.Size(1046, 620)
        Me.VolumesGrid.TabIndex = 0
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TableLayoutPanel10.ColumnCount = 1
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.btn_3_ОчиститьДанные, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Button6, 0, 2)
        Me.TableLayoutPanel10.Controls.Add(Me.btn_3_СохранитьДанные, 0, 1)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(1075, 63)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 4
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(94, 620)
        Me.TableLayoutPanel10.TabIndex = 1
        '
        'btn_3_ОчиститьДанные
        '
        Me.btn_3_ОчиститьДанные.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btn_3_ОчиститьДанные.Location = New System.Drawing.Point(3, 3)
        Me.btn_3_ОчиститьДанные.Name = "btn_3_ОчиститьДанные"
        Me.btn_3_ОчиститьДанные.Size = New System.Drawing.Size(88, 54)
        Me.btn_3_ОчиститьДанные.TabIndex = 2
        Me.btn_3_ОчиститьДанные.Tag = "4"
        Me.btn_3_ОчиститьДанные.Text = "Очистить данные"
        Me.btn_3_ОчиститьДанные.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button6.Location = New System.Drawing.Point(3, 123)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(88, 54)
        Me.Button6.TabIndex = 2
        Me.Button6.Text = "Печать"
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Visible = False
        '
        'btn_3_СохранитьДанные
        '
        Me.btn_3_СохранитьДанные.Location = New System.Drawing.Point(3, 63)
        Me.btn_3_СохранитьДанные.Name = "btn_3_СохранитьДанные"
        Me.btn_3_СохранитьДанные.Size = New System.Drawing.Size(88, 54)
        Me.btn_3_СохранитьДанные.TabIndex = 0
        Me.btn_3_СохранитьДанные.Tag = "4"
        Me.btn_3_СохранитьДанные.Text = "Сохранить данные"
        Me.btn_3_СохранитьДанные.UseVisualStyleBackColor = True
        Me.btn_3_СохранитьДанные.Visible = False
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label25.Location = New System.Drawing.Point(23, 20)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(1046, 40)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "III. Ежегодные объемы для заготовки древесины"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1198, 712)
        Me.TabPage3.TabIndex = 3
        Me.TabPage3.Text = "4. Ежегодные объемы не древесины"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 4
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel4, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel5, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label23, 1, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 4
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(1192, 706)
        Me.TableLayoutPanel3.TabIndex = 3
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.dtGrid_4, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(23, 63)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 620.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(1046, 620)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'dtGrid_4
        '
        Me.dtGrid_4.AllowUserToAddRows = False
        Me.dtGrid_4.AllowUserToDeleteRows = False
        Me.dtGrid_4.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dtGrid_4.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtGrid_4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dtGrid_4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtGrid_4.DefaultCellStyle = DataGridViewCellStyle8
        Me.dtGrid_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtGrid_4.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dtGrid_4.EnableHeadersVisualStyles = False
        Me.dtGrid_4.Location = New System.Drawing.Point(0, 0)
        Me.dtGrid_4.Margin = New System.Windows.Forms.Padding(0)
        Me.dtGrid_4.Name = "dtGrid_4"
        Me.dtGrid_4.RowHeadersVisible = False
        Me.dtGrid_4.Size = New System.Drawing.Size(1046, 620)
        Me.dtGrid_4.TabIndex = 0
        Me.dtGrid_4.Tag = "3"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.btn_4_ОчиститьДанные, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Button3, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.btn_4_СохранитьДанные, 0, 1)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(1075, 63)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 4
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(94, 620)
        Me.TableLayoutPanel5.TabIndex = 1
        '
        'btn_4_ОчиститьДанные
        '
        Me.btn_4_ОчиститьДанные.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btn_4_ОчиститьДанные.Location = New System.Drawing.Point(3, 3)
        Me.btn_4_ОчиститьДанные.Name = "btn_4_ОчиститьДанные"
        Me.btn_4_ОчиститьДанные.Size = New System.Drawing.Size(88, 54)
        Me.btn_4_ОчиститьДанные.TabIndex = 2
        Me.btn_4_ОчиститьДанные.Tag = "3"
        Me.btn_4_ОчиститьДанные.Text = "Очистить данные"
        Me.btn_4_ОчиститьДанные.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button3.Location = New System.Drawing.Point(3, 123)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(88, 54)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Печать"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'btn_4_СохранитьДанные
        '
        Me.btn_4_СохранитьДанные.Location = New System.Drawing.Point(3, 63)
        Me.btn_4_СохранитьДанные.Name = "btn_4_СохранитьДанные"
        Me.btn_4_СохранитьДанные.Size = New System.Drawing.Size(88, 54)
        Me.btn_4_СохранитьДанные.TabIndex = 0
        Me.btn_4_СохранитьДанные.Tag = "3"
        Me.btn_4_СохранитьДанные.Text = "Сохранить данные"
        Me.btn_4_СохранитьДанные.UseVisualStyleBackColor = True
        Me.btn_4_СохранитьДанные.Visible = False
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label23.Location = New System.Drawing.Point(23, 20)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(1046, 40)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "IV. Ежегодные объемы для видов использования не связанных с заготовкой древесины"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1198, 712)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = "5. Арендная плата"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 4
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel8, 1, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel11, 2, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Label24, 1, 1)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 4
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(1192, 706)
        Me.TableLayoutPanel6.TabIndex = 4
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 1
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.dtGrid_5, 0, 0)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(23, 63)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 620.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(1046, 620)
        Me.TableLayoutPanel8.TabIndex = 0
        '
        'dtGrid_5
        '
        Me.dtGrid_5.AllowUserToAddRows = False
        Me.dtGrid_5.AllowUserToDeleteRows = False
        Me.dtGrid_5.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dtGrid_5.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtGrid_5.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dtGrid_5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtGrid_5.DefaultCellStyle = DataGridViewCellStyle10
        Me.dtGrid_5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtGrid_5.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dtGrid_5.EnableHeadersVisualStyles = False
        Me.dtGrid_5.Location = New System.Drawing.Point(0, 0)
        Me.dtGrid_5.Margin = New System.Windows.Forms.Padding(0)
        Me.dtGrid_5.Name = "dtGrid_5"
        Me.dtGrid_5.RowHeadersVisible = False
        Me.dtGrid_5.Size = New System.Drawing.Size(1046, 620)
        Me.dtGrid_5.TabIndex = 0
        Me.dtGrid_5.Tag = "5"
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TableLayoutPanel11.ColumnCount = 1
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.btn_5_ОчиститьДанные, 0, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.btn_5_СохранитьДанные, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Button9, 0, 2)
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(1075, 63)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 4
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(94, 620)
        Me.TableLayoutPanel11.TabIndex = 1
        '
        'btn_5_ОчиститьДанные
        '
        Me.btn_5_ОчиститьДанные.Location = New System.Drawing.Point(3, 63)
        Me.btn_5_ОчиститьДанные.Name = "btn_5_ОчиститьДанные"
        Me.btn_5_ОчиститьДанные.Size = New System.Drawing.Size(88, 48)
        Me.btn_5_ОчиститьДанные.TabIndex = 2
        Me.btn_5_ОчиститьДанные.Tag = "6"
        Me.btn_5_ОчиститьДанные.Text = "Очистить данные"
        Me.btn_5_ОчиститьДанные.UseVisualStyleBackColor = True
        Me.btn_5_ОчиститьДанные.Visible = False
        '
        'btn_5_СохранитьДанные
        '
        Me.btn_5_СохранитьДанные.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn_5_СохранитьДанные.Location = New System.Drawing.Point(3, 3)
        Me.btn_5_СохранитьДанные.Name = "btn_5_СохранитьДанные"
        Me.btn_5_СохранитьДанные.Size = New System.Drawing.Size(88, 54)
        Me.btn_5_СохранитьДанные.TabIndex = 0
        Me.btn_5_СохранитьДанные.Tag = "6"
        Me.btn_5_СохранитьДанные.Text = "Сохранить данные"
        Me.btn_5_СохранитьДанные.UseVisualStyleBackColor = True
        Me.btn_5_СохранитьДанные.Visible = False
        '
        'Button9
        '
        Me.Button9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button9.Location = New System.Drawing.Point(3, 123)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(88, 54)
        Me.Button9.TabIndex = 2
        Me.Button9.Text = "Печать"
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button9.Visible = False
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label24.Location = New System.Drawing.Point(23, 20)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(1046, 40)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "V. Арендная плата на текущий год"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel12)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1198, 712)
        Me.TabPage2.TabIndex = 5
        Me.TabPage2.Text = "6. Объемы исполнения работ"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.ColumnCount = 4
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.TableLayoutPanel13, 1, 2)
        Me.TableLayoutPanel12.Controls.Add(Me.TableLayoutPanel14, 2, 2)
        Me.TableLayoutPanel12.Controls.Add(Me.Label26, 1, 1)
        Me.TableLayoutPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 4
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(1192, 706)
        Me.TableLayoutPanel12.TabIndex = 5
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.ColumnCount = 1
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.Controls.Add(Me.dtGrid_6, 0, 0)
        Me.TableLayoutPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(23, 63)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 1
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 620.0!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(1046, 620)
        Me.TableLayoutPanel13.TabIndex = 0
        '
        'dtGrid_6
        '
        Me.dtGrid_6.AllowUserToAddRows = False
        Me.dtGrid_6.AllowUserToDeleteRows = False
        Me.dtGrid_6.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dtGrid_6.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtGrid_6.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dtGrid_6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtGrid_6.DefaultCellStyle = DataGridViewCellStyle12
        Me.dtGrid_6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtGrid_6.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dtGrid_6.EnableHeadersVisualStyles = False
        Me.dtGrid_6.Location = New System.Drawing.Point(0, 0)
        Me.dtGrid_6.Margin = New System.Windows.Forms.Padding(0)
        Me.dtGrid_6.Name = "dtGrid_6"
        Me.dtGrid_6.RowHeadersVisible = False
        Me.dtGrid_6.Size = New System.Drawing.Size(1046, 620)
        Me.dtGrid_6.TabIndex = 1
        Me.dtGrid_6.Tag = "7"
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TableLayoutPanel14.ColumnCount = 1
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel14.Controls.Add(Me.btn_6_ОчиститьДанные, 0, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.Button12, 0, 2)
        Me.TableLayoutPanel14.Controls.Add(Me.btn_6_СохранитьДанные, 0, 1)
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(1075, 63)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 4
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(94, 620)
        Me.TableLayoutPanel14.TabIndex = 1
        '
        'btn_6_ОчиститьДанные
        '
        Me.btn_6_ОчиститьДанные.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btn_6_ОчиститьДанные.Location = New System.Drawing.Point(3, 3)
        Me.btn_6_ОчиститьДанные.Name = "btn_6_ОчиститьДанные"
        Me.btn_6_ОчиститьДанные.Size = New System.Drawing.Size(88, 54)
        Me.btn_6_ОчиститьДанные.TabIndex = 2
        Me.btn_6_ОчиститьДанные.Tag = "0"
        Me.btn_6_ОчиститьДанные.Text = "Очистить данные"
        Me.btn_6_ОчиститьДанные.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button12.Location = New System.Drawing.Point(3, 123)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(88, 54)
        Me.Button12.TabIndex = 2
        Me.Button12.Text = "Печать"
        Me.Button12.UseVisualStyleBackColor = True
        Me.Button12.Visible = False
        '
        'btn_6_СохранитьДанные
        '
        Me.btn_6_СохранитьДанные.Location = New System.Drawing.Point(3, 63)
        Me.btn_6_СохранитьДанные.Name = "btn_6_СохранитьДанные"
        Me.btn_6_СохранитьДанные.Size = New System.Drawing.Size(88, 54)
        Me.btn_6_СохранитьДанные.TabIndex = 0
        Me.btn_6_СохранитьДанные.Tag = "0"
        Me.btn_6_СохранитьДанные.Text = "Сохранить данные"
        Me.btn_6_СохранитьДанные.UseVisualStyleBackColor = True
        Me.btn_6_СохранитьДанные.Visible = False
        '
        'Label26
        '
        Me.Label26.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label26.Location = New System.Drawing.Point(23, 20)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(1046, 40)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "VI. Объемы исполнения работ по охране, защите и воспроизводству лесов на лесном участке"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TableLayoutPanel15)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1198, 712)
        Me.TabPage4.TabIndex = 6
        Me.TabPage4.Text = "7. Нарушения"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.ColumnCount = 4
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel15.Controls.Add(Me.TableLayoutPanel16, 1, 2)
        Me.TableLayoutPanel15.Controls.Add(Me.TableLayoutPanel17, 2, 2)
        Me.TableLayoutPanel15.Controls.Add(Me.Label27, 1, 1)
        Me.TableLayoutPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel15.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.TableLayoutPanel15.RowCount = 4
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel15.Size = New System.Drawing.Size(1192, 706)
        Me.TableLayoutPanel15.TabIndex = 6
        '
        'TableLayoutPanel16
        '
        Me.TableLayoutPanel16.ColumnCount = 1
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel16.Controls.Add(Me.dtGrid_7, 0, 0)
        Me.TableLayoutPanel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel16.Location = New System.Drawing.Point(23, 63)
        Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
        Me.TableLayoutPanel16.RowCount = 1
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 620.0!))
        Me.TableLayoutPanel16.Size = New System.Drawing.Size(1046, 620)
        Me.TableLayoutPanel16.TabIndex = 0
        '
        'dtGrid_7
        '
        Me.dtGrid_7.AllowUserToAddRows = False
        Me.dtGrid_7.AllowUserToDeleteRows = False
        Me.dtGrid_7.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dtGrid_7.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtGrid_7.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dtGrid_7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtGrid_7.DefaultCellStyle = DataGridViewCellStyle14
        Me.dtGrid_7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtGrid_7.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dtGrid_7.EnableHeadersVisualStyles = False
        Me.dtGrid_7.Location = New System.Drawing.Point(0, 0)
        Me.dtGrid_7.Margin = New System.Windows.Forms.Padding(0)
        Me.dtGrid_7.Name = "dtGrid_7"
        Me.dtGrid_7.RowHeadersVisible = False
        Me.dtGrid_7.Size = New System.Drawing.Size(1046, 620)
        Me.dtGrid_7.TabIndex = 0
        Me.dtGrid_7.Tag = "7"
        '
        'TableLayoutPanel17
        '
        Me.TableLayoutPanel17.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TableLayoutPanel17.ColumnCount = 1
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel17.Controls.Add(Me.btn_7_ОчиститьДанные, 0, 1)
        Me.TableLayoutPanel17.Controls.Add(Me.btn_7_СохранитьДанные, 0, 0)
        Me.TableLayoutPanel17.Controls.Add(Me.Button15, 0, 2)
        Me.TableLayoutPanel17.Location = New System.Drawing.Point(1075, 63)
        Me.TableLayoutPanel17.Name = "TableLayoutPanel17"
        Me.TableLayoutPanel17.RowCount = 4
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel17.Size = New System.Drawing.Size(94, 620)
        Me.TableLayoutPanel17.TabIndex = 1
        '
        'btn_7_ОчиститьДанные
        '
        Me.btn_7_ОчиститьДанные.Location = New System.Drawing.Point(3, 63)
        Me.btn_7_ОчиститьДанные.Name = "btn_7_ОчиститьДанные"
        Me.btn_7_ОчиститьДанные.Size = New System.Drawing.Size(88, 48)
        Me.btn_7_ОчиститьДанные.TabIndex = 2
        Me.btn_7_ОчиститьДанные.Tag = "1"
        Me.btn_7_ОчиститьДанные.Text = "Очистить данные"
        Me.btn_7_ОчиститьДанные.UseVisualStyleBackColor = True
        Me.btn_7_ОчиститьДанные.Visible = False
        '
        'btn_7_СохранитьДанные
        '
        Me.btn_7_СохранитьДанные.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn_7_СохранитьДанные.Location = New System.Drawing.Point(3, 3)
        Me.btn_7_СохранитьДанные.Name = "btn_7_СохранитьДанные"
        Me.btn_7_СохранитьДанные.Size = New System.Drawing.Size(88, 54)
        Me.btn_7_СохранитьДанные.TabIndex = 0
        Me.btn_7_СохранитьДанные.Tag = "1"
        Me.btn_7_СохранитьДанные.Text = "Сохранить данные"
        Me.btn_7_СохранитьДанные.UseVisualStyleBackColor = True
        Me.btn_7_СохранитьДанные.Visible = False
        '
        'Button15
        '
        Me.Button15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button15.Location = New System.Drawing.Point(3, 123)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(88, 54)
        Me.Button15.TabIndex = 2
        Me.Button15.Text = "Печать"
        Me.Button15.UseVisualStyleBackColor = True
        Me.Button15.Visible = False
        '
        'Label27
        '
        Me.Label27.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label27.Location = New System.Drawing.Point(23, 20)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(1046, 40)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "VII. Ответственность за нарушение условий договора аренды лесного участка"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.TableLayoutPanel18)
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1198, 712)
        Me.TabPage5.TabIndex = 7
        Me.TabPage5.Text = "8. Прекращение"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel18
        '
        Me.TableLayoutPanel18.ColumnCount = 4
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.Controls.Add(Me.TableLayoutPanel19, 1, 2)
        Me.TableLayoutPanel18.Controls.Add(Me.TableLayoutPanel20, 2, 2)
        Me.TableLayoutPanel18.Controls.Add(Me.Label28, 1, 1)
        Me.TableLayoutPanel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel18.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel18.Name = "TableLayoutPanel18"
        Me.TableLayoutPanel18.RowCount = 4
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.Size = New System.Drawing.Size(1192, 706)
        Me.TableLayoutPanel18.TabIndex = 7
        '
        'TableLayoutPanel19
        '
        Me.TableLayoutPanel19.ColumnCount = 1
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel19.Controls.Add(Me.dtGrid_8, 0, 0)
        Me.TableLayoutPanel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel19.Location = New System.Drawing.Point(23, 63)
        Me.TableLayoutPanel19.Name = "TableLayoutPanel19"
        Me.TableLayoutPanel19.RowCount = 1
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 620.0!))
        Me.TableLayoutPanel19.Size = New System.Drawing.Size(1046, 620)
        Me.TableLayoutPanel19.TabIndex = 0
        '
        'dtGrid_8
        '
        Me.dtGrid_8.AllowUserToAddRows = False
        Me.dtGrid_8.AllowUserToDeleteRows = False
        Me.dtGrid_8.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dtGrid_8.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dtGrid_8.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtGrid_8.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dtGrid_8.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtGrid_8.DefaultCellStyle = DataGridViewCellStyle16
        Me.dtGrid_8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtGrid_8.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dtGrid_8.EnableHeadersVisualStyles = False
        Me.dtGrid_8.Location = New System.Drawing.Point(0, 0)
        Me.dtGrid_8.Margin = New System.Windows.Forms.Padding(0)
        Me.dtGrid_8.Name = "dtGrid_8"
        Me.dtGrid_8.RowHeadersVisible = False
        Me.dtGrid_8.Size = New System.Drawing.Size(1046, 620)
        Me.dtGrid_8.TabIndex = 0
        Me.dtGrid_8.Tag = "8"
        '
        'TableLayoutPanel20
        '
        Me.TableLayoutPanel20.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TableLayoutPanel20.ColumnCount = 1
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel20.Controls.Add(Me.btn_8_ОчиститьДанные, 0, 1)
        Me.TableLayoutPanel20.Controls.Add(Me.btn_8_СохранитьДанные, 0, 0)
        Me.TableLayoutPanel20.Controls.Add(Me.Button18, 0, 2)
        Me.TableLayoutPanel20.Location = New System.Drawing.Point(1075, 63)
        Me.TableLayoutPanel20.Name = "TableLayoutPanel20"
        Me.TableLayoutPanel20.RowCount = 4
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel20.Size = New System.Drawing.Size(94, 620)
        Me.TableLayoutPanel20.TabIndex = 1
        '
        'btn_8_ОчиститьДанные
        '
        Me.btn_8_ОчиститьДанные.Location = New System.Drawing.Point(3, 63)
        Me.btn_8_ОчиститьДанные.Name = "btn_8_ОчиститьДанные"
        Me.btn_8_ОчиститьДанные.Size = New System.Drawing.Size(88, 48)
        Me.btn_8_ОчиститьДанные.TabIndex = 2
        Me.btn_8_ОчиститьДанные.Tag = "2"
        Me.btn_8_ОчиститьДанные.Text = "Очистить данные"
        Me.btn_8_ОчиститьДанные.UseVisualStyleBackColor = True
        Me.btn_8_ОчиститьДанные.Visible = False
        '
        'btn_8_СохранитьДанные
        '
        Me.btn_8_СохранитьДанные.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn_8_СохранитьДанные.Location = New System.Drawing.Point(3, 3)
        Me.btn_8_СохранитьДанные.Name = "btn_8_СохранитьДанные"
        Me.btn_8_СохранитьДанные.Size = New System.Drawing.Size(88, 54)
        Me.btn_8_СохранитьДанные.TabIndex = 0
        Me.btn_8_СохранитьДанные.Tag = "2"
        Me.btn_8_СохранитьДанные.Text = "Сохранить данные"
        Me.btn_8_СохранитьДанные.UseVisualStyleBackColor = True
        Me.btn_8_СохранитьДанные.Visible = False
        '
        'Button18
        '
        Me.Button18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button18.Location = New System.Drawing.Point(3, 123)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(88, 54)
        Me.Button18.TabIndex = 2
        Me.Button18.Text = "Печать"
        Me.Button18.UseVisualStyleBackColor = True
        Me.Button18.Visible = False
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label28.Location = New System.Drawing.Point(23, 20)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(1046, 40)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "VIII. Прекращение права пользования лесным участком"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CaptionForm
        '
        Me.lbl_CaptionForm.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.lbl_CaptionForm.AutoSize = True
        Me.lbl_CaptionForm.BackColor = System.Drawing.Color.Gray
        Me.tbLayout_01_Main.SetColumnSpan(Me.lbl_CaptionForm, 5)
        Me.lbl_CaptionForm.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_CaptionForm.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_CaptionForm.Location = New System.Drawing.Point(0, 0)
        Me.lbl_CaptionForm.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_CaptionForm.Name = "lbl_CaptionForm"
        Me.lbl_CaptionForm.Size = New System.Drawing.Size(1249, 30)
        Me.lbl_CaptionForm.TabIndex = 3
        Me.lbl_CaptionForm.Text = "Ввод договора"
        Me.lbl_CaptionForm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.tbLayout_01_Main.SetColumnSpan(Me.TableLayoutPanel1, 3)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 28.57143!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 28.57143!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 105.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.85714!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 406.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lbl_Лесничество, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbox_Лесничество, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtbox_НомерДоговора, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.datepicker_ДатаДоговора, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbox_Лесопользователь, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btn_Close, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btn_0_СохранитьДанные, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btn_ИнфоЛесопользователь, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btn_ДобавитьЛесопользователь, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btn_ReportContract, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btn_Контроль_Все, 5, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(15, 36)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1212, 108)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'lbl_Лесничество
        '
        Me.lbl_Лесничество.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.lbl_Лесничество.AutoSize = True
        Me.lbl_Лесничество.Location = New System.Drawing.Point(3, 0)
        Me.lbl_Лесничество.Name = "lbl_Лесничество"
        Me.lbl_Лесничество.Size = New System.Drawing.Size(134, 36)
        Me.lbl_Лесничество.TabIndex = 0
        Me.lbl_Лесничество.Text = "Лесничество*"
        Me.lbl_Лесничество.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 36)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Номер договора/ решения*"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbox_Лесничество
        '
        Me.cmbox_Лесничество.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbox_Лесничество.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.TableLayoutPanel1.SetColumnSpan(Me.cmbox_Лесничество, 3)
        Me.cmbox_Лесничество.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbox_Лесничество.FormattingEnabled = True
        Me.cmbox_Лесничество.Location = New System.Drawing.Point(143, 7)
        Me.cmbox_Лесничество.Name = "cmbox_Лесничество"
        Me.cmbox_Лесничество.Size = New System.Drawing.Size(419, 22)
        Me.cmbox_Лесничество.TabIndex = 1
        '
        'txtbox_НомерДоговора
        '
        Me.txtbox_НомерДоговора.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtbox_НомерДоговора.Location = New System.Drawing.Point(143, 43)
        Me.txtbox_НомерДоговора.Name = "txtbox_НомерДоговора"
        Me.txtbox_НомерДоговора.Size = New System.Drawing.Size(154, 22)
        Me.txtbox_НомерДоговора.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(303, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(154, 36)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Дата договора/ решения*"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'datepicker_ДатаДоговора
        '
        Me.datepicker_ДатаДоговора.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.datepicker_ДатаДоговора.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.datepicker_ДатаДоговора.Location = New System.Drawing.Point(463, 43)
        Me.datepicker_ДатаДоговора.MaxDate = New Date(2020, 12, 31, 0, 0, 0, 0)
        Me.datepicker_ДатаДоговора.MinDate = New Date(1943, 1, 1, 0, 0, 0, 0)
        Me.datepicker_ДатаДоговора.Name = "datepicker_ДатаДоговора"
        Me.datepicker_ДатаДоговора.Size = New System.Drawing.Size(99, 22)
        Me.datepicker_ДатаДоговора.TabIndex = 3
        Me.datepicker_ДатаДоговора.Value = New Date(2016, 3, 28, 12, 18, 19, 0)
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 36)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Лесопользователь*"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbox_Лесопользователь
        '
        Me.cmbox_Лесопользователь.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbox_Лесопользователь.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbox_Лесопользователь.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.TableLayoutPanel1.SetColumnSpan(Me.cmbox_Лесопользователь, 3)
        Me.cmbox_Лесопользователь.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbox_Лесопользователь.FormattingEnabled = True
        Me.cmbox_Лесопользователь.Location = New System.Drawing.Point(143, 79)
        Me.cmbox_Лесопользователь.Name = "cmbox_Лесопользователь"
        Me.cmbox_Лесопользователь.Size = New System.Drawing.Size(419, 22)
        Me.cmbox_Лесопользователь.TabIndex = 4
        '
        'btn_Close
        '
        Me.btn_Close.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btn_Close.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_Close.Location = New System.Drawing.Point(808, 3)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(401, 26)
        Me.btn_Close.TabIndex = 0
        Me.btn_Close.Text = "Выход"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'btn_0_СохранитьДанные
        '
        Me.btn_0_СохранитьДанные.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btn_0_СохранитьДанные.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_0_СохранитьДанные.Location = New System.Drawing.Point(808, 39)
        Me.btn_0_СохранитьДанные.Name = "btn_0_СохранитьДанные"
        Me.btn_0_СохранитьДанные.Size = New System.Drawing.Size(401, 26)
        Me.btn_0_СохранитьДанные.TabIndex = 5
        Me.btn_0_СохранитьДанные.Text = "Сохранить"
        Me.btn_0_СохранитьДанные.UseVisualStyleBackColor = True
        '
        'btn_ИнфоЛесопользователь
        '
        Me.btn_ИнфоЛесопользователь.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btn_ИнфоЛесопользователь.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_ИнфоЛесопользователь.Location = New System.Drawing.Point(569, 3)
        Me.btn_ИнфоЛесопользователь.Name = "btn_ИнфоЛесопользователь"
        Me.btn_ИнфоЛесопользователь.Size = New System.Drawing.Size(231, 26)
        Me.btn_ИнфоЛесопользователь.TabIndex = 6
        Me.btn_ИнфоЛесопользователь.TabStop = False
        Me.btn_ИнфоЛесопользователь.Text = "Информация о лесопользователе"
        Me.btn_ИнфоЛесопользователь.UseVisualStyleBackColor = True
        '
        'btn_ДобавитьЛесопользователь
        '
        Me.btn_ДобавитьЛесопользователь.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btn_ДобавитьЛесопользователь.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_ДобавитьЛесопользователь.Location = New System.Drawing.Point(569, 39)
        Me.btn_ДобавитьЛесопользователь.Name = "btn_ДобавитьЛесопользователь"
        Me.btn_ДобавитьЛесопользователь.Size = New System.Drawing.Size(231, 26)
        Me.btn_ДобавитьЛесопользователь.TabIndex = 6
        Me.btn_ДобавитьЛесопользователь.TabStop = False
        Me.btn_ДобавитьЛесопользователь.Text = "Добавить лесопользователя"
        Me.btn_ДобавитьЛесопользователь.UseVisualStyleBackColor = True
        '
        'btn_ReportContract
        '
        Me.btn_ReportContract.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btn_ReportContract.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_ReportContract.Location = New System.Drawing.Point(569, 75)
        Me.btn_ReportContract.Name = "btn_ReportContract"
        Me.btn_ReportContract.Size = New System.Drawing.Size(231, 26)
        Me.btn_ReportContract.TabIndex = 0
        Me.btn_ReportContract.TabStop = False
        Me.btn_ReportContract.Text = "Отчет по договору"
        Me.btn_ReportContract.UseVisualStyleBackColor = True
        Me.btn_ReportContract.Visible = False
        '
        'btn_Контроль_Все
        '
        Me.btn_Контроль_Все.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btn_Контроль_Все.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_Контроль_Все.Location = New System.Drawing.Point(808, 75)
        Me.btn_Контроль_Все.Name = "btn_Контроль_Все"
        Me.btn_Контроль_Все.Size = New System.Drawing.Size(401, 26)
        Me.btn_Контроль_Все.TabIndex = 5
        Me.btn_Контроль_Все.Text = "Контроль"
        Me.btn_Контроль_Все.UseVisualStyleBackColor = True
        '
        'tbLayout_01_Main
        '
        Me.tbLayout_01_Main.AutoScroll = True
        Me.tbLayout_01_Main.AutoScrollMinSize = New System.Drawing.Size(0, 600)
        Me.tbLayout_01_Main.AutoSize = True
        Me.tbLayout_01_Main.ColumnCount = 5
        Me.tbLayout_01_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
        Me.tbLayout_01_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tbLayout_01_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tbLayout_01_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tbLayout_01_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tbLayout_01_Main.Controls.Add(Me.TableLayoutPanel1, 1, 2)
        Me.tbLayout_01_Main.Controls.Add(Me.lbl_CaptionForm, 0, 0)
        Me.tbLayout_01_Main.Controls.Add(Me.tabcntrl_Pages, 1, 3)
        Me.tbLayout_01_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbLayout_01_Main.Location = New System.Drawing.Point(0, 0)
        Me.tbLayout_01_Main.Name = "tbLayout_01_Main"
        Me.tbLayout_01_Main.RowCount = 5
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 6.0!))
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 108.0!))
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tbLayout_01_Main.Size = New System.Drawing.Size(1249, 903)
        Me.tbLayout_01_Main.TabIndex = 0
        '
        'frmВводПравкаДоговора
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1249, 903)
        Me.Controls.Add(Me.tbLayout_01_Main)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmВводПравкаДоговора"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ведение договоров"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tabcntrl_Pages.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.tablelayout_01.ResumeLayout(False)
        Me.tablelayout_01.PerformLayout()
        Me.tbllayoutpanel_0_ОбщиеСведения.ResumeLayout(False)
        Me.tbllayoutpanel_0_ОбщиеСведения.PerformLayout()
        Me.pnl_ДальГа.ResumeLayout(False)
        Me.tblPanel_Дальга.ResumeLayout(False)
        Me.tblPanel_Дальга.PerformLayout()
        Me.tblPanel_Old.ResumeLayout(False)
        Me.tblPanel_Old.PerformLayout()
        Me.TableLayoutPanel_1_ВидИспользования.ResumeLayout(False)
        Me.TableLayoutPanel_1_ВидИспользования.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.tbLayout_01.ResumeLayout(False)
        Me.tbLayout_01.PerformLayout()
        Me.tbLayout_02.ResumeLayout(False)
        CType(Me.dtGrid_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        CType(Me.VolumesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        CType(Me.dtGrid_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        CType(Me.dtGrid_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.TableLayoutPanel13.ResumeLayout(False)
        CType(Me.dtGrid_6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.TableLayoutPanel15.PerformLayout()
        Me.TableLayoutPanel16.ResumeLayout(False)
        CType(Me.dtGrid_7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel17.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TableLayoutPanel18.ResumeLayout(False)
        Me.TableLayoutPanel18.PerformLayout()
        Me.TableLayoutPanel19.ResumeLayout(False)
        CType(Me.dtGrid_8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel20.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.tbLayout_01_Main.ResumeLayout(False)
        Me.tbLayout_01_Main.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btn_4_ОчиститьДанные As System.Windows.Forms.Button
    Friend WithEvents btn_4_СохранитьДанные As System.Windows.Forms.Button
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tablelayout_01 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel_1_ВидИспользования As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents tbLayout_01 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tbLayout_02 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents dtGrid_2 As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btn_2_ОчиститьДанные As System.Windows.Forms.Button
    Friend WithEvents btn_2_СохранитьДанные As System.Windows.Forms.Button
    Friend WithEvents btn_2_Печать As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents VolumesGrid As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btn_3_ОчиститьДанные As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents btn_3_СохранитьДанные As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents dtGrid_4 As System.Windows.Forms.DataGridView
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents dtGrid_5 As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel11 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btn_5_ОчиститьДанные As System.Windows.Forms.Button
    Friend WithEvents btn_5_СохранитьДанные As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel12 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel13 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents dtGrid_6 As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel14 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btn_6_ОчиститьДанные As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents btn_6_СохранитьДанные As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel15 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel16 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents dtGrid_7 As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel17 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btn_7_ОчиститьДанные As System.Windows.Forms.Button
    Friend WithEvents btn_7_СохранитьДанные As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel18 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel19 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents dtGrid_8 As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel20 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btn_8_ОчиститьДанные As System.Windows.Forms.Button
    Friend WithEvents btn_8_СохранитьДанные As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lbl_CaptionForm As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbl_Лесничество As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbox_Лесничество As System.Windows.Forms.ComboBox
    Friend WithEvents txtbox_НомерДоговора As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents datepicker_ДатаДоговора As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbox_Лесопользователь As System.Windows.Forms.ComboBox
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_0_СохранитьДанные As System.Windows.Forms.Button
    Friend WithEvents btn_ИнфоЛесопользователь As System.Windows.Forms.Button
    Friend WithEvents btn_ДобавитьЛесопользователь As System.Windows.Forms.Button
    Friend WithEvents btn_ReportContract As Button
    Friend WithEvents btn_Контроль As Button
    Friend WithEvents btn_Контроль_Все As Button
    Friend WithEvents tbLayout_01_Main As TableLayoutPanel
    Friend WithEvents tabcntrl_Pages As TabControl
    Friend WithEvents tbllayoutpanel_0_ОбщиеСведения As TableLayoutPanel
    Friend WithEvents Label6 As Label
    Friend WithEvents checkbox_Возобновлен As CheckBox
    Friend WithEvents datepicker_ДатаПоложЗакл As DateTimePicker
    Friend WithEvents Label21 As Label
    Friend WithEvents cmbox_РазработчОсвоен As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents datepicker_СрокОсвоен As DateTimePicker
    Friend WithEvents Label19 As Label
    Friend WithEvents chbox_ПроектОсвоен As CheckBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents datepicker_ДатаАктПриема As DateTimePicker
    Friend WithEvents Label16 As Label
    Friend WithEvents txtbox_НомерАктаПриема As TextBox
    Friend WithEvents datepicker_ДатаГосРег As DateTimePicker
    Friend WithEvents Label7 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents txtbox_НомерГосРегистр As TextBox
    Friend WithEvents cmbox_СрокДействия As ComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents cmbox_ВидПользования As ComboBox
    Friend WithEvents cmbox_ОснованиеПредоставления As ComboBox
    Friend WithEvents txtbox_Местоположение As TextBox
    Friend WithEvents txtbox_КадастрНомер As TextBox
    Friend WithEvents txtbox_НомерГЛР As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents btn_Очист_ДатаГосРег As Button
    Friend WithEvents btn_Очист_ДатаАктПриема As Button
    Friend WithEvents btn_Очист_datepicker_СрокОсвоен As Button
    Friend WithEvents btn_Очист_datepicker_ДатаПоложЗакл As Button
    Friend WithEvents pnl_ДальГа As Panel
    Friend WithEvents tblPanel_Дальга As TableLayoutPanel
    Friend WithEvents Label48 As Label
    Friend WithEvents checkbox_ДальГа As CheckBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents checkbox_ЗаключенНовСрок As CheckBox
    Friend WithEvents tblPanel_Old As TableLayoutPanel
    Friend WithEvents btn_AddOldContract As Button
    Friend WithEvents Label51 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents txtbox_НомерДоговораСтар As TextBox
    Friend WithEvents datepicker_ДатаДоговораСтар As DateTimePicker
    Friend WithEvents cmbox_ОснованиеПредСтар As ComboBox
    Friend WithEvents btn_Очист_ДатаДоговораСтар As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents ItemCheckBox19000 As CheckBox
    Friend WithEvents ItemLabel19000 As Label
    Friend WithEvents ItemLabel01000 As Label
    Friend WithEvents ItemLabel02000 As Label
    Friend WithEvents ItemLabel03000 As Label
    Friend WithEvents ItemLabel04000 As Label
    Friend WithEvents ItemLabel05000 As Label
    Friend WithEvents ItemLabel06000 As Label
    Friend WithEvents ItemLabel07000 As Label
    Friend WithEvents ItemLabel08000 As Label
    Friend WithEvents ItemLabel09000 As Label
    Friend WithEvents ItemLabel10000 As Label
    Friend WithEvents ItemLabel12000 As Label
    Friend WithEvents ItemLabel14000 As Label
    Friend WithEvents ItemLabel15000 As Label
    Friend WithEvents ItemLabel16000 As Label
    Friend WithEvents ItemLabel17000 As Label
    Friend WithEvents ItemLabel18000 As Label
    Friend WithEvents ItemLabel13000 As Label
    Friend WithEvents ItemLabel11000 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents ItemCheckBox01000 As CheckBox
    Friend WithEvents ItemCheckBox02000 As CheckBox
    Friend WithEvents ItemCheckBox03000 As CheckBox
    Friend WithEvents ItemCheckBox05000 As CheckBox
    Friend WithEvents ItemCheckBox07000 As CheckBox
    Friend WithEvents ItemCheckBox06000 As CheckBox
    Friend WithEvents ItemCheckBox04000 As CheckBox
    Friend WithEvents ItemCheckBox08000 As CheckBox
    Friend WithEvents ItemCheckBox09000 As CheckBox
    Friend WithEvents ItemCheckBox10000 As CheckBox
    Friend WithEvents ItemCheckBox11000 As CheckBox
    Friend WithEvents ItemCheckBox12000 As CheckBox
    Friend WithEvents ItemCheckBox13000 As CheckBox
    Friend WithEvents ItemCheckBox14000 As CheckBox
    Friend WithEvents ItemCheckBox15000 As CheckBox
    Friend WithEvents ItemCheckBox16000 As CheckBox
    Friend WithEvents ItemCheckBox17000 As CheckBox
    Friend WithEvents ItemCheckBox18000 As CheckBox
End Class
