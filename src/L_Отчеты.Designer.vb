<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class L_Отчеты
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(L_Отчеты))
        Me.TableLayoutPanel_0_Main = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.panel_0_Период = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tblayout_1_Лесополь = New System.Windows.Forms.TableLayoutPanel()
        Me.ContractsRadio = New System.Windows.Forms.RadioButton()
        Me.FreeUseSummaryRadio = New System.Windows.Forms.RadioButton()
        Me.LeaseSummaryRadio = New System.Windows.Forms.RadioButton()
        Me.PermanentSummaryRadio = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.lbl_Пояснение = New System.Windows.Forms.Label()
        Me.btn_OpenFolderReports = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel_0_Main.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.panel_0_Период.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.tblayout_1_Лесополь.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel_0_Main
        '
        Me.TableLayoutPanel_0_Main.ColumnCount = 3
        Me.TableLayoutPanel_0_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_0_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_0_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_0_Main.Controls.Add(Me.TableLayoutPanel3, 1, 4)
        Me.TableLayoutPanel_0_Main.Controls.Add(Me.Label6, 0, 0)
        Me.TableLayoutPanel_0_Main.Controls.Add(Me.panel_0_Период, 1, 3)
        Me.TableLayoutPanel_0_Main.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel_0_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel_0_Main.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel_0_Main.Name = "TableLayoutPanel_0_Main"
        Me.TableLayoutPanel_0_Main.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TableLayoutPanel_0_Main.RowCount = 7
        Me.TableLayoutPanel_0_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel_0_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel_0_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_0_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel_0_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_0_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 51.0!))
        Me.TableLayoutPanel_0_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_0_Main.Size = New System.Drawing.Size(1244, 647)
        Me.TableLayoutPanel_0_Main.TabIndex = 0
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Button3, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Button1, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Button2, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Button8, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Button4, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.lbl_Пояснение, 1, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Button6, 0, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Button7, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Button9, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Button5, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Button11, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.btn_Close, 1, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.btn_OpenFolderReports, 0, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.Button10, 1, 6)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(23, 208)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 8
        Me.TableLayoutPanel_0_Main.SetRowSpan(Me.TableLayoutPanel3, 2)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.57613!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.16461!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.16461!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 19.37984!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 19.76744!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(1198, 416)
        Me.TableLayoutPanel3.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Gray
        Me.TableLayoutPanel_0_Main.SetColumnSpan(Me.Label6, 3)
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(1244, 40)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Получение выходных документов "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panel_0_Период
        '
        Me.panel_0_Период.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel_0_Период.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel_0_Период.Controls.Add(Me.TableLayoutPanel9)
        Me.panel_0_Период.Location = New System.Drawing.Point(29, 94)
        Me.panel_0_Период.Margin = New System.Windows.Forms.Padding(9)
        Me.panel_0_Период.Name = "panel_0_Период"
        Me.panel_0_Период.Size = New System.Drawing.Size(1186, 102)
        Me.panel_0_Период.TabIndex = 20
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 1
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.Label12, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.tblayout_1_Лесополь, 0, 1)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 2
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(1184, 100)
        Me.TableLayoutPanel9.TabIndex = 26
        '
        'Label12
        '
        Me.Label12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.DarkGray
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(0, 0)
        Me.Label12.Margin = New System.Windows.Forms.Padding(0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(1184, 27)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Выбор разреза отчёта по праву пользования"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tblayout_1_Лесополь
        '
        Me.tblayout_1_Лесополь.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblayout_1_Лесополь.ColumnCount = 6
        Me.tblayout_1_Лесополь.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tblayout_1_Лесополь.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblayout_1_Лесополь.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblayout_1_Лесополь.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblayout_1_Лесополь.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblayout_1_Лесополь.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.tblayout_1_Лесополь.Controls.Add(Me.ContractsRadio, 1, 0)
        Me.tblayout_1_Лесополь.Controls.Add(Me.FreeUseSummaryRadio, 4, 0)
        Me.tblayout_1_Лесополь.Controls.Add(Me.LeaseSummaryRadio, 2, 0)
        Me.tblayout_1_Лесополь.Controls.Add(Me.PermanentSummaryRadio, 3, 0)
        Me.tblayout_1_Лесополь.Location = New System.Drawing.Point(3, 30)
        Me.tblayout_1_Лесополь.Name = "tblayout_1_Лесополь"
        Me.tblayout_1_Лесополь.RowCount = 1
        Me.tblayout_1_Лесополь.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblayout_1_Лесополь.Size = New System.Drawing.Size(1178, 67)
        Me.tblayout_1_Лесополь.TabIndex = 0
        '
        'ContractsRadio
        '
        Me.ContractsRadio.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ContractsRadio.AutoSize = True
        Me.ContractsRadio.Checked = True
        Me.ContractsRadio.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ContractsRadio.Location = New System.Drawing.Point(53, 3)
        Me.ContractsRadio.Name = "ContractsRadio"
        Me.ContractsRadio.Size = New System.Drawing.Size(262, 61)
        Me.ContractsRadio.TabIndex = 3
        Me.ContractsRadio.TabStop = True
        Me.ContractsRadio.Text = "По договорам"
        Me.ContractsRadio.UseVisualStyleBackColor = True
        '
        'FreeUseSummaryRadio
        '
        Me.FreeUseSummaryRadio.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FreeUseSummaryRadio.AutoSize = True
        Me.FreeUseSummaryRadio.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FreeUseSummaryRadio.Location = New System.Drawing.Point(857, 3)
        Me.FreeUseSummaryRadio.Name = "FreeUseSummaryRadio"
        Me.FreeUseSummaryRadio.Size = New System.Drawing.Size(262, 61)
        Me.FreeUseSummaryRadio.TabIndex = 0
        Me.FreeUseSummaryRadio.Text = "СВОД - безвозмездное пользование"
        Me.FreeUseSummaryRadio.UseVisualStyleBackColor = True
        '
        'LeaseSummaryRadio
        '
        Me.LeaseSummaryRadio.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LeaseSummaryRadio.AutoSize = True
        Me.LeaseSummaryRadio.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LeaseSummaryRadio.Location = New System.Drawing.Point(321, 3)
        Me.LeaseSummaryRadio.Name = "LeaseSummaryRadio"
        Me.LeaseSummaryRadio.Size = New System.Drawing.Size(262, 61)
        Me.LeaseSummaryRadio.TabIndex = 2
        Me.LeaseSummaryRadio.Text = "СВОД - аренда"
        Me.LeaseSummaryRadio.UseVisualStyleBackColor = True
        '
        'PermanentSummaryRadio
        '
        Me.PermanentSummaryRadio.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PermanentSummaryRadio.AutoSize = True
        Me.PermanentSummaryRadio.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.PermanentSummaryRadio.Location = New System.Drawing.Point(589, 3)
        Me.PermanentSummaryRadio.Name = "PermanentSummaryRadio"
        Me.PermanentSummaryRadio.Size = New System.Drawing.Size(262, 61)
        Me.PermanentSummaryRadio.TabIndex = 1
        Me.PermanentSummaryRadio.Text = "СВОД - постоянное (бессрочное) пользование"
        Me.PermanentSummaryRadio.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Gray
        Me.TableLayoutPanel_0_Main.SetColumnSpan(Me.Label1, 3)
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Label1.Location = New System.Drawing.Point(0, 40)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1244, 25)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "по форме 6 ОИП ""Сведения об использовании лесных участков"""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button10
        '
        Me.Button10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button10.Location = New System.Drawing.Point(720, 313)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(356, 46)
        Me.Button10.TabIndex = 25
        Me.Button10.Text = "Форма 6-ОИП (свод)"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'btn_Close
        '
        Me.btn_Close.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn_Close.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_Close.Location = New System.Drawing.Point(771, 373)
        Me.btn_Close.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(254, 32)
        Me.btn_Close.TabIndex = 19
        Me.btn_Close.Text = "Выход"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button11.Location = New System.Drawing.Point(719, 210)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(359, 45)
        Me.Button11.TabIndex = 27
        Me.Button11.Text = "Сведения для сравнения с формой 9-ГЛР"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Location = New System.Drawing.Point(719, 160)
        Me.Button5.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(359, 44)
        Me.Button5.TabIndex = 24
        Me.Button5.Text = "Сведения о количестве видов использования в договорах"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.Black
        Me.Button9.Location = New System.Drawing.Point(719, 58)
        Me.Button9.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(359, 42)
        Me.Button9.TabIndex = 23
        Me.Button9.Text = "VIII. Прекращение права пользования лесным участком "
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Black
        Me.Button7.Location = New System.Drawing.Point(719, 4)
        Me.Button7.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(359, 45)
        Me.Button7.TabIndex = 21
        Me.Button7.Text = "VII. Ответственность за нарушение условий договора аренды лесного участка "
        Me.Button7.UseVisualStyleBackColor = True
        '
        'lbl_Пояснение
        '
        Me.lbl_Пояснение.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl_Пояснение.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_Пояснение.Location = New System.Drawing.Point(688, 259)
        Me.lbl_Пояснение.Name = "lbl_Пояснение"
        Me.lbl_Пояснение.Size = New System.Drawing.Size(420, 51)
        Me.lbl_Пояснение.TabIndex = 26
        Me.lbl_Пояснение.Text = "Срок представления: не позднее 25-го числа месяца, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "следующего за о" &
    "тчётным периодом" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Кому представляется: Фед" &
    "еральное агентство лесного хозяйства" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lbl_Пояснение.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_OpenFolderReports
        '
        Me.btn_OpenFolderReports.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn_OpenFolderReports.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_OpenFolderReports.ForeColor = System.Drawing.Color.Black
        Me.btn_OpenFolderReports.Location = New System.Drawing.Point(172, 372)
        Me.btn_OpenFolderReports.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.btn_OpenFolderReports.Name = "btn_OpenFolderReports"
        Me.btn_OpenFolderReports.Size = New System.Drawing.Size(254, 34)
        Me.btn_OpenFolderReports.TabIndex = 19
        Me.btn_OpenFolderReports.Tag = "2"
        Me.btn_OpenFolderReports.Text = "Открыть папку ""Выходные_документы"""
        Me.btn_OpenFolderReports.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.Location = New System.Drawing.Point(120, 261)
        Me.Button6.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(359, 46)
        Me.Button6.TabIndex = 20
        Me.Button6.Text = "VI. Объемы исполнения работ по охране, защите и воспроизводству лесов на лесном " &
    "участке "
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(120, 210)
        Me.Button4.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(359, 45)
        Me.Button4.TabIndex = 19
        Me.Button4.Text = "V. Арендная плата на текущий год "
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Black
        Me.Button8.Location = New System.Drawing.Point(120, 160)
        Me.Button8.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(359, 44)
        Me.Button8.TabIndex = 22
        Me.Button8.Text = "IV. Ежегодные объемы для видов использования, несвязанных с заготовкой древесины" &
    Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(120, 3)
        Me.Button2.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(359, 46)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "I. Общие сведения "
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(120, 56)
        Me.Button1.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(359, 46)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "II. Характеристика лесного участка и его насаждений"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(120, 108)
        Me.Button3.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(359, 46)
        Me.Button3.TabIndex = 18
        Me.Button3.Text = "III. Ежегодные объемы для заготовки древесины"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'L_Отчеты
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1244, 647)
        Me.Controls.Add(Me.TableLayoutPanel_0_Main)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "L_Отчеты"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "L_Отчеты"
        Me.TableLayoutPanel_0_Main.ResumeLayout(False)
        Me.TableLayoutPanel_0_Main.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.panel_0_Период.ResumeLayout(False)
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.tblayout_1_Лесополь.ResumeLayout(False)
        Me.tblayout_1_Лесополь.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel_0_Main As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FreeUseSummaryRadio As System.Windows.Forms.RadioButton
    Friend WithEvents PermanentSummaryRadio As System.Windows.Forms.RadioButton
    Friend WithEvents LeaseSummaryRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ContractsRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tblayout_1_Лесополь As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents panel_0_Период As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Пояснение As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents btn_OpenFolderReports As System.Windows.Forms.Button

End Class
