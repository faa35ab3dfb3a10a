<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmГлавная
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmГлавная))
        Me.tbltPanel_Base = New System.Windows.Forms.TableLayoutPanel()
        Me.lbl_Субъект = New System.Windows.Forms.Label()
        Me.cmbox_Субъект = New System.Windows.Forms.ComboBox()
        Me.lbl_Лесничество = New System.Windows.Forms.Label()
        Me.cmbox_Лесничество = New System.Windows.Forms.ComboBox()
        Me.lbl_Год = New System.Windows.Forms.Label()
        Me.cmbox_ГодR = New System.Windows.Forms.ComboBox()
        Me.lbl_Период = New System.Windows.Forms.Label()
        Me.cmbox_ПериодR = New System.Windows.Forms.ComboBox()
        Me.btn_Договоры = New System.Windows.Forms.Button()
        Me.btn_ДоговорыПрекращенные = New System.Windows.Forms.Button()
        Me.btn_Выход = New System.Windows.Forms.Button()
        Me.btn_Отчеты = New System.Windows.Forms.Button()
        Me.btn_Импорт = New System.Windows.Forms.Button()
        Me.btn_Пересылка = New System.Windows.Forms.Button()
        Me.lbl_Организация = New System.Windows.Forms.Label()
        Me.tbltPanel_Base.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbltPanel_Base
        '
        Me.tbltPanel_Base.ColumnCount = 2
        Me.tbltPanel_Base.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.tbltPanel_Base.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbltPanel_Base.Controls.Add(Me.lbl_Субъект, 0, 0)
        Me.tbltPanel_Base.Controls.Add(Me.cmbox_Субъект, 1, 0)
        Me.tbltPanel_Base.Controls.Add(Me.lbl_Лесничество, 0, 1)
        Me.tbltPanel_Base.Controls.Add(Me.cmbox_Лесничество, 1, 1)
        Me.tbltPanel_Base.Controls.Add(Me.lbl_Год, 0, 2)
        Me.tbltPanel_Base.Controls.Add(Me.cmbox_ГодR, 1, 2)
        Me.tbltPanel_Base.Controls.Add(Me.lbl_Период, 0, 3)
        Me.tbltPanel_Base.Controls.Add(Me.cmbox_ПериодR, 1, 3)
        Me.tbltPanel_Base.Controls.Add(Me.btn_Договоры, 1, 4)
        Me.tbltPanel_Base.Controls.Add(Me.btn_ДоговорыПрекращенные, 1, 5)
        Me.tbltPanel_Base.Controls.Add(Me.btn_Выход, 1, 9)
        Me.tbltPanel_Base.Controls.Add(Me.btn_Отчеты, 1, 6)
        Me.tbltPanel_Base.Controls.Add(Me.btn_Импорт, 1, 7)
        Me.tbltPanel_Base.Controls.Add(Me.btn_Пересылка, 1, 8)
        Me.tbltPanel_Base.Controls.Add(Me.lbl_Организация, 0, 10)
        Me.tbltPanel_Base.SetColumnSpan(Me.lbl_Организация, 2)
        Me.tbltPanel_Base.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbltPanel_Base.Location = New System.Drawing.Point(0, 0)
        Me.tbltPanel_Base.Name = "tbltPanel_Base"
        Me.tbltPanel_Base.Padding = New System.Windows.Forms.Padding(10)
        Me.tbltPanel_Base.RowCount = 11
        For i = 0 To 9
            Me.tbltPanel_Base.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Next
        Me.tbltPanel_Base.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbltPanel_Base.TabIndex = 0
        '
        'lbl_Субъект
        '
        Me.lbl_Субъект.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_Субъект.AutoSize = True
        Me.lbl_Субъект.Name = "lbl_Субъект"
        Me.lbl_Субъект.Text = "Субъект РФ"
        '
        'cmbox_Субъект
        '
        Me.cmbox_Субъект.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbox_Субъект.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbox_Субъект.Name = "cmbox_Субъект"
        Me.cmbox_Субъект.TabIndex = 1
        '
        'lbl_Лесничество
        '
        Me.lbl_Лесничество.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_Лесничество.AutoSize = True
        Me.lbl_Лесничество.Name = "lbl_Лесничество"
        Me.lbl_Лесничество.Text = "Лесничество"
        '
        'cmbox_Лесничество
        '
        Me.cmbox_Лесничество.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbox_Лесничество.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbox_Лесничество.Name = "cmbox_Лесничество"
        Me.cmbox_Лесничество.TabIndex = 2
        '
        'lbl_Год
        '
        Me.lbl_Год.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_Год.AutoSize = True
        Me.lbl_Год.Name = "lbl_Год"
        Me.lbl_Год.Text = "Отчетный год"
        '
        'cmbox_ГодR
        '
        Me.cmbox_ГодR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbox_ГодR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbox_ГодR.Name = "cmbox_ГодR"
        Me.cmbox_ГодR.TabIndex = 3
        '
        'lbl_Период
        '
        Me.lbl_Период.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_Период.AutoSize = True
        Me.lbl_Период.Name = "lbl_Период"
        Me.lbl_Период.Text = "Отчетный период"
        '
        'cmbox_ПериодR
        '
        Me.cmbox_ПериодR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbox_ПериодR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbox_ПериодR.Name = "cmbox_ПериодR"
        Me.cmbox_ПериодR.TabIndex = 4
        '
        'btn_Договоры
        '
        Me.btn_Договоры.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn_Договоры.Name = "btn_Договоры"
        Me.btn_Договоры.TabIndex = 5
        Me.btn_Договоры.Text = "Договоры"
        Me.btn_Договоры.UseVisualStyleBackColor = True
        '
        'btn_ДоговорыПрекращенные
        '
        Me.btn_ДоговорыПрекращенные.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn_ДоговорыПрекращенные.Name = "btn_ДоговорыПрекращенные"
        Me.btn_ДоговорыПрекращенные.TabIndex = 6
        Me.btn_ДоговорыПрекращенные.Text = "Прекращенные договоры"
        Me.btn_ДоговорыПрекращенные.UseVisualStyleBackColor = True
        '
        'btn_Выход
        '
        Me.btn_Выход.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn_Выход.Name = "btn_Выход"
        Me.btn_Выход.TabIndex = 20
        Me.btn_Выход.Text = "Выход"
        Me.btn_Выход.UseVisualStyleBackColor = True
        '
        'btn_Отчеты
        '
        Me.btn_Отчеты.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn_Отчеты.Name = "btn_Отчеты"
        Me.btn_Отчеты.TabIndex = 12
        Me.btn_Отчеты.Text = "Отчёты"
        Me.btn_Отчеты.UseVisualStyleBackColor = True
        '
        'btn_Импорт
        '
        Me.btn_Импорт.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn_Импорт.Name = "btn_Импорт"
        Me.btn_Импорт.TabIndex = 13
        Me.btn_Импорт.Text = "Импорт данных"
        Me.btn_Импорт.UseVisualStyleBackColor = True
        '
        'btn_Пересылка
        '
        Me.btn_Пересылка.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn_Пересылка.Name = "btn_Пересылка"
        Me.btn_Пересылка.TabIndex = 14
        Me.btn_Пересылка.Text = "Создать транспортный файл"
        Me.btn_Пересылка.UseVisualStyleBackColor = True
        '
        'lbl_Организация
        '
        Me.lbl_Организация.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Организация.Name = "lbl_Организация"
        Me.lbl_Организация.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'frmГлавная
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 440)
        Me.Controls.Add(Me.tbltPanel_Base)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmГлавная"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "АРМ 6 ОИП"
        Me.tbltPanel_Base.ResumeLayout(False)
        Me.tbltPanel_Base.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tbltPanel_Base As TableLayoutPanel
    Friend WithEvents lbl_Субъект As Label
    Friend WithEvents cmbox_Субъект As ComboBox
    Friend WithEvents lbl_Лесничество As Label
    Friend WithEvents cmbox_Лесничество As ComboBox
    Friend WithEvents lbl_Год As Label
    Friend WithEvents cmbox_ГодR As ComboBox
    Friend WithEvents lbl_Период As Label
    Friend WithEvents cmbox_ПериодR As ComboBox
    Friend WithEvents btn_Договоры As Button
    Friend WithEvents btn_ДоговорыПрекращенные As Button
    Friend WithEvents btn_Выход As Button
    Friend WithEvents btn_Импорт As Button
    Friend WithEvents btn_Пересылка As Button
    Friend WithEvents lbl_Организация As Label
    Friend WithEvents btn_Отчеты As Button
End Class
