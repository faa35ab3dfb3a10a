<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmИмпорт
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmИмпорт))
        Me.tbltPanel_Base = New System.Windows.Forms.TableLayoutPanel()
        Me.lbl_NamePath = New System.Windows.Forms.Label()
        Me.txtbox_NamePath = New System.Windows.Forms.TextBox()
        Me.lbl_Files = New System.Windows.Forms.Label()
        Me.lstbox_Files = New System.Windows.Forms.ListBox()
        Me.lbl_NameImport = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.btn_Импорт = New System.Windows.Forms.Button()
        Me.btn_Выход = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chbox_Cond = New System.Windows.Forms.CheckBox()
        Me.gr_box_Cond = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.AddNewOnlyRadio = New System.Windows.Forms.RadioButton()
        Me.UpdateExistingRadio = New System.Windows.Forms.RadioButton()
        Me.tbltPanel_Base.SuspendLayout()
        Me.gr_box_Cond.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbltPanel_Base
        '
        Me.tbltPanel_Base.ColumnCount = 4
        Me.tbltPanel_Base.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tbltPanel_Base.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.tbltPanel_Base.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tbltPanel_Base.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tbltPanel_Base.Controls.Add(Me.lbl_NamePath, 1, 1)
        Me.tbltPanel_Base.Controls.Add(Me.txtbox_NamePath, 1, 2)
        Me.tbltPanel_Base.Controls.Add(Me.lbl_Files, 1, 3)
        Me.tbltPanel_Base.Controls.Add(Me.lstbox_Files, 1, 4)
        Me.tbltPanel_Base.Controls.Add(Me.lbl_NameImport, 1, 7)
        Me.tbltPanel_Base.Controls.Add(Me.ProgressBar1, 1, 5)
        Me.tbltPanel_Base.Controls.Add(Me.ProgressBar2, 1, 6)
        Me.tbltPanel_Base.Controls.Add(Me.btn_Импорт, 2, 9)
        Me.tbltPanel_Base.Controls.Add(Me.btn_Выход, 1, 10)
        Me.tbltPanel_Base.Controls.Add(Me.Label6, 0, 0)
        Me.tbltPanel_Base.Controls.Add(Me.chbox_Cond, 2, 8)
        Me.tbltPanel_Base.Controls.Add(Me.gr_box_Cond, 1, 8)
        Me.tbltPanel_Base.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbltPanel_Base.Location = New System.Drawing.Point(0, 0)
        Me.tbltPanel_Base.Name = "tbltPanel_Base"
        Me.tbltPanel_Base.RowCount = 11
        Me.tbltPanel_Base.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tbltPanel_Base.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tbltPanel_Base.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tbltPanel_Base.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tbltPanel_Base.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbltPanel_Base.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tbltPanel_Base.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tbltPanel_Base.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tbltPanel_Base.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tbltPanel_Base.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.tbltPanel_Base.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.tbltPanel_Base.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tbltPanel_Base.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tbltPanel_Base.Size = New System.Drawing.Size(643, 557)
        Me.tbltPanel_Base.TabIndex = 0
        '
        'lbl_NamePath
        '
        Me.lbl_NamePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_NamePath.AutoSize = True
        Me.tbltPanel_Base.SetColumnSpan(Me.lbl_NamePath, 2)
        Me.lbl_NamePath.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_NamePath.Location = New System.Drawing.Point(26, 56)
        Me.lbl_NamePath.Name = "lbl_NamePath"
        Me.lbl_NamePath.Size = New System.Drawing.Size(589, 16)
        Me.lbl_NamePath.TabIndex = 0
        Me.lbl_NamePath.Text = "Папка импорта:"
        '
        'txtbox_NamePath
        '
        Me.tbltPanel_Base.SetColumnSpan(Me.txtbox_NamePath, 2)
        Me.txtbox_NamePath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtbox_NamePath.Location = New System.Drawing.Point(26, 75)
        Me.txtbox_NamePath.Name = "txtbox_NamePath"
        Me.txtbox_NamePath.ReadOnly = True
        Me.txtbox_NamePath.Size = New System.Drawing.Size(589, 22)
        Me.txtbox_NamePath.TabIndex = 1
        '
        'lbl_Files
        '
        Me.lbl_Files.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Files.AutoSize = True
        Me.tbltPanel_Base.SetColumnSpan(Me.lbl_Files, 2)
        Me.lbl_Files.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_Files.Location = New System.Drawing.Point(26, 120)
        Me.lbl_Files.Name = "lbl_Files"
        Me.lbl_Files.Size = New System.Drawing.Size(589, 16)
        Me.lbl_Files.TabIndex = 0
        Me.lbl_Files.Text = "Файлы, которые будут импортированы:"
        '
        'lstbox_Files
        '
        Me.tbltPanel_Base.SetColumnSpan(Me.lstbox_Files, 2)
        Me.lstbox_Files.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstbox_Files.FormattingEnabled = True
        Me.lstbox_Files.ItemHeight = 14
        Me.lstbox_Files.Location = New System.Drawing.Point(26, 139)
        Me.lstbox_Files.Name = "lstbox_Files"
        Me.lstbox_Files.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstbox_Files.Size = New System.Drawing.Size(589, 205)
        Me.lstbox_Files.TabIndex = 2
        '
        'lbl_NameImport
        '
        Me.lbl_NameImport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_NameImport.AutoSize = True
        Me.tbltPanel_Base.SetColumnSpan(Me.lbl_NameImport, 2)
        Me.lbl_NameImport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_NameImport.Location = New System.Drawing.Point(26, 427)
        Me.lbl_NameImport.Name = "lbl_NameImport"
        Me.lbl_NameImport.Size = New System.Drawing.Size(589, 16)
        Me.lbl_NameImport.TabIndex = 0
        Me.lbl_NameImport.Text = "Загрузить данные:"
        '
        'ProgressBar1
        '
        Me.tbltPanel_Base.SetColumnSpan(Me.ProgressBar1, 2)
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ProgressBar1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ProgressBar1.Location = New System.Drawing.Point(26, 350)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(589, 26)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 3
        '
        'ProgressBar2
        '
        Me.tbltPanel_Base.SetColumnSpan(Me.ProgressBar2, 2)
        Me.ProgressBar2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ProgressBar2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ProgressBar2.Location = New System.Drawing.Point(26, 382)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(589, 26)
        Me.ProgressBar2.Step = 1
        Me.ProgressBar2.TabIndex = 3
        '
        'btn_Импорт
        '
        Me.btn_Импорт.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn_Импорт.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_Импорт.ForeColor = System.Drawing.Color.Maroon
        Me.btn_Импорт.Location = New System.Drawing.Point(445, 483)
        Me.btn_Импорт.Name = "btn_Импорт"
        Me.btn_Импорт.Size = New System.Drawing.Size(108, 30)
        Me.btn_Импорт.TabIndex = 5
        Me.btn_Импорт.Text = "Импорт"
        Me.btn_Импорт.UseVisualStyleBackColor = True
        '
        'btn_Выход
        '
        Me.btn_Выход.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.tbltPanel_Base.SetColumnSpan(Me.btn_Выход, 2)
        Me.btn_Выход.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_Выход.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn_Выход.Location = New System.Drawing.Point(266, 524)
        Me.btn_Выход.Name = "btn_Выход"
        Me.btn_Выход.Size = New System.Drawing.Size(108, 30)
        Me.btn_Выход.TabIndex = 5
        Me.btn_Выход.Text = "Выход"
        Me.btn_Выход.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Gray
        Me.tbltPanel_Base.SetColumnSpan(Me.Label6, 4)
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(643, 40)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Импорт данных"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chbox_Cond
        '
        Me.chbox_Cond.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbox_Cond.AutoSize = True
        Me.chbox_Cond.Checked = True
        Me.chbox_Cond.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbox_Cond.Location = New System.Drawing.Point(430, 446)
        Me.chbox_Cond.Name = "chbox_Cond"
        Me.chbox_Cond.Size = New System.Drawing.Size(185, 26)
        Me.chbox_Cond.TabIndex = 4
        Me.chbox_Cond.Text = "с удалением существующих"
        Me.chbox_Cond.UseVisualStyleBackColor = True
        '
        'gr_box_Cond
        '
        Me.gr_box_Cond.Controls.Add(Me.TableLayoutPanel1)
        Me.gr_box_Cond.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gr_box_Cond.Location = New System.Drawing.Point(26, 446)
        Me.gr_box_Cond.Name = "gr_box_Cond"
        Me.tbltPanel_Base.SetRowSpan(Me.gr_box_Cond, 2)
        Me.gr_box_Cond.Size = New System.Drawing.Size(351, 72)
        Me.gr_box_Cond.TabIndex = 6
        Me.gr_box_Cond.TabStop = False
        Me.gr_box_Cond.Text = "без удаления существующих"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.AddNewOnlyRadio, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.UpdateExistingRadio, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 18)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(345, 51)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'AddNewOnlyRadio
        '
        Me.AddNewOnlyRadio.AutoSize = True
        Me.AddNewOnlyRadio.Checked = True
        Me.AddNewOnlyRadio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AddNewOnlyRadio.Location = New System.Drawing.Point(3, 3)
        Me.AddNewOnlyRadio.Name = "AddNewOnlyRadio"
        Me.AddNewOnlyRadio.Size = New System.Drawing.Size(339, 19)
        Me.AddNewOnlyRadio.TabIndex = 0
        Me.AddNewOnlyRadio.TabStop = True
        Me.AddNewOnlyRadio.Text = "Добавить только новые"
        Me.AddNewOnlyRadio.UseVisualStyleBackColor = True
        '
        'UpdateExistingRadio
        '
        Me.UpdateExistingRadio.AutoSize = True
        Me.UpdateExistingRadio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UpdateExistingRadio.Location = New System.Drawing.Point(3, 28)
        Me.UpdateExistingRadio.Name = "UpdateExistingRadio"
        Me.UpdateExistingRadio.Size = New System.Drawing.Size(339, 20)
        Me.UpdateExistingRadio.TabIndex = 0
        Me.UpdateExistingRadio.Text = "Обновить только существующие"
        Me.UpdateExistingRadio.UseVisualStyleBackColor = True
        '
        'frmИмпорт
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ClientSize = New System.Drawing.Size(643, 557)
        Me.Controls.Add(Me.tbltPanel_Base)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmИмпорт"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "АРМ 6 ОИП - Импорт данных"
        Me.tbltPanel_Base.ResumeLayout(False)
        Me.tbltPanel_Base.PerformLayout()
        Me.gr_box_Cond.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tbltPanel_Base As TableLayoutPanel
    Friend WithEvents lbl_NamePath As Label
    Friend WithEvents txtbox_NamePath As TextBox
    Friend WithEvents lbl_Files As Label
    Friend WithEvents lstbox_Files As ListBox
    Friend WithEvents lbl_NameImport As Label
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents chbox_Cond As CheckBox
    Friend WithEvents btn_Импорт As Button
    Friend WithEvents btn_Выход As Button
    Friend WithEvents ProgressBar2 As ProgressBar
    Friend WithEvents gr_box_Cond As GroupBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents AddNewOnlyRadio As RadioButton
    Friend WithEvents UpdateExistingRadio As RadioButton
    Friend WithEvents Label6 As Label
End Class
