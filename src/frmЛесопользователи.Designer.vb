<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmЛесопользователи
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
        Me.tbltPanel_Base = New System.Windows.Forms.TableLayoutPanel()
        Me.lbl_Лесопользователь = New System.Windows.Forms.Label()
        Me.txtbox_Лесопользователь = New System.Windows.Forms.TextBox()
        Me.lbl_ОПФ = New System.Windows.Forms.Label()
        Me.txtbox_ОПФ = New System.Windows.Forms.TextBox()
        Me.lbl_ИНН = New System.Windows.Forms.Label()
        Me.txtbox_ИНН = New System.Windows.Forms.TextBox()
        Me.lbl_ЮридическийАдрес = New System.Windows.Forms.Label()
        Me.txtbox_ЮридическийАдрес = New System.Windows.Forms.TextBox()
        Me.lbl_ФактическийАдрес = New System.Windows.Forms.Label()
        Me.txtbox_ФактическийАдрес = New System.Windows.Forms.TextBox()
        Me.lbl_Лесничество = New System.Windows.Forms.Label()
        Me.cmbox_Лесничество = New System.Windows.Forms.ComboBox()
        Me.btn_Сохранить = New System.Windows.Forms.Button()
        Me.btn_Выход = New System.Windows.Forms.Button()
        Me.tbltPanel_Base.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbltPanel_Base
        '
        Me.tbltPanel_Base.ColumnCount = 3
        Me.tbltPanel_Base.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.tbltPanel_Base.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbltPanel_Base.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.tbltPanel_Base.Controls.Add(Me.lbl_Лесопользователь, 0, 0)
        Me.tbltPanel_Base.Controls.Add(Me.txtbox_Лесопользователь, 1, 0)
        Me.tbltPanel_Base.SetColumnSpan(Me.txtbox_Лесопользователь, 2)
        Me.tbltPanel_Base.Controls.Add(Me.lbl_ОПФ, 0, 1)
        Me.tbltPanel_Base.Controls.Add(Me.txtbox_ОПФ, 1, 1)
        Me.tbltPanel_Base.SetColumnSpan(Me.txtbox_ОПФ, 2)
        Me.tbltPanel_Base.Controls.Add(Me.lbl_ИНН, 0, 2)
        Me.tbltPanel_Base.Controls.Add(Me.txtbox_ИНН, 1, 2)
        Me.tbltPanel_Base.SetColumnSpan(Me.txtbox_ИНН, 2)
        Me.tbltPanel_Base.Controls.Add(Me.lbl_ЮридическийАдрес, 0, 3)
        Me.tbltPanel_Base.Controls.Add(Me.txtbox_ЮридическийАдрес, 1, 3)
        Me.tbltPanel_Base.SetColumnSpan(Me.txtbox_ЮридическийАдрес, 2)
        Me.tbltPanel_Base.Controls.Add(Me.lbl_ФактическийАдрес, 0, 4)
        Me.tbltPanel_Base.Controls.Add(Me.txtbox_ФактическийАдрес, 1, 4)
        Me.tbltPanel_Base.SetColumnSpan(Me.txtbox_ФактическийАдрес, 2)
        Me.tbltPanel_Base.Controls.Add(Me.lbl_Лесничество, 0, 5)
        Me.tbltPanel_Base.Controls.Add(Me.cmbox_Лесничество, 1, 5)
        Me.tbltPanel_Base.SetColumnSpan(Me.cmbox_Лесничество, 2)
        Me.tbltPanel_Base.Controls.Add(Me.btn_Сохранить, 2, 7)
        Me.tbltPanel_Base.Controls.Add(Me.btn_Выход, 2, 8)
        Me.tbltPanel_Base.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbltPanel_Base.Name = "tbltPanel_Base"
        Me.tbltPanel_Base.Padding = New System.Windows.Forms.Padding(10)
        Me.tbltPanel_Base.RowCount = 10
        For i = 0 To 8
            Me.tbltPanel_Base.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Next
        Me.tbltPanel_Base.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbltPanel_Base.TabIndex = 0
        '
        'lbl_Лесопользователь
        '
        Me.lbl_Лесопользователь.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_Лесопользователь.AutoSize = True
        Me.lbl_Лесопользователь.Name = "lbl_Лесопользователь"
        Me.lbl_Лесопользователь.Text = "Наименование *"
        '
        'txtbox_Лесопользователь
        '
        Me.txtbox_Лесопользователь.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtbox_Лесопользователь.Name = "txtbox_Лесопользователь"
        Me.txtbox_Лесопользователь.TabIndex = 1
        '
        'lbl_ОПФ
        '
        Me.lbl_ОПФ.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_ОПФ.AutoSize = True
        Me.lbl_ОПФ.Name = "lbl_ОПФ"
        Me.lbl_ОПФ.Text = "ОПФ (кратко)"
        '
        'txtbox_ОПФ
        '
        Me.txtbox_ОПФ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtbox_ОПФ.Name = "txtbox_ОПФ"
        Me.txtbox_ОПФ.TabIndex = 2
        '
        'lbl_ИНН
        '
        Me.lbl_ИНН.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_ИНН.AutoSize = True
        Me.lbl_ИНН.Name = "lbl_ИНН"
        Me.lbl_ИНН.Text = "ИНН"
        '
        'txtbox_ИНН
        '
        Me.txtbox_ИНН.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtbox_ИНН.Name = "txtbox_ИНН"
        Me.txtbox_ИНН.TabIndex = 3
        '
        'lbl_ЮридическийАдрес
        '
        Me.lbl_ЮридическийАдрес.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_ЮридическийАдрес.AutoSize = True
        Me.lbl_ЮридическийАдрес.Name = "lbl_ЮридическийАдрес"
        Me.lbl_ЮридическийАдрес.Text = "Юридический адрес"
        '
        'txtbox_ЮридическийАдрес
        '
        Me.txtbox_ЮридическийАдрес.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtbox_ЮридическийАдрес.Name = "txtbox_ЮридическийАдрес"
        Me.txtbox_ЮридическийАдрес.TabIndex = 4
        '
        'lbl_ФактическийАдрес
        '
        Me.lbl_ФактическийАдрес.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_ФактическийАдрес.AutoSize = True
        Me.lbl_ФактическийАдрес.Name = "lbl_ФактическийАдрес"
        Me.lbl_ФактическийАдрес.Text = "Фактический адрес"
        '
        'txtbox_ФактическийАдрес
        '
        Me.txtbox_ФактическийАдрес.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtbox_ФактическийАдрес.Name = "txtbox_ФактическийАдрес"
        Me.txtbox_ФактическийАдрес.TabIndex = 5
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
        Me.cmbox_Лесничество.TabIndex = 6
        '
        'btn_Сохранить
        '
        Me.btn_Сохранить.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn_Сохранить.Name = "btn_Сохранить"
        Me.btn_Сохранить.TabIndex = 7
        Me.btn_Сохранить.Text = "Сохранить"
        Me.btn_Сохранить.UseVisualStyleBackColor = True
        '
        'btn_Выход
        '
        Me.btn_Выход.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn_Выход.Name = "btn_Выход"
        Me.btn_Выход.TabIndex = 8
        Me.btn_Выход.Text = "Выход"
        Me.btn_Выход.UseVisualStyleBackColor = True
        '
        'frmЛесопользователи
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 308)
        Me.Controls.Add(Me.tbltPanel_Base)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmЛесопользователи"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Лесопользователь"
        Me.tbltPanel_Base.ResumeLayout(False)
        Me.tbltPanel_Base.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tbltPanel_Base As TableLayoutPanel
    Friend WithEvents lbl_Лесопользователь As Label
    Friend WithEvents txtbox_Лесопользователь As TextBox
    Friend WithEvents lbl_ОПФ As Label
    Friend WithEvents txtbox_ОПФ As TextBox
    Friend WithEvents lbl_ИНН As Label
    Friend WithEvents txtbox_ИНН As TextBox
    Friend WithEvents lbl_ЮридическийАдрес As Label
    Friend WithEvents txtbox_ЮридическийАдрес As TextBox
    Friend WithEvents lbl_ФактическийАдрес As Label
    Friend WithEvents txtbox_ФактическийАдрес As TextBox
    Friend WithEvents lbl_Лесничество As Label
    Friend WithEvents cmbox_Лесничество As ComboBox
    Friend WithEvents btn_Сохранить As Button
    Friend WithEvents btn_Выход As Button
End Class
