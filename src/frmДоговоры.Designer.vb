<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmДоговоры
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmДоговоры))
        Me.tbLayout_01_Main = New System.Windows.Forms.TableLayoutPanel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.dtGrid = New System.Windows.Forms.DataGridView()
        Me.bdNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_NewContract = New System.Windows.Forms.Button()
        Me.btn_EditContract = New System.Windows.Forms.Button()
        Me.btn_DeleteContract = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tblayoutPanel_Фильтры = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_CleanФильтрЛесво = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbox_ФильтрЛесполь = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbox_ФильтрОПФКраткое = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbox_ФильтрПравоПольз = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbox_ФильтрВидыИспольз = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbox_ФильтрЛесво = New System.Windows.Forms.ComboBox()
        Me.cmbox_ФильтрПрекращен = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.btn_ФильтрИскать = New System.Windows.Forms.Button()
        Me.btn_CleanAll = New System.Windows.Forms.Button()
        Me.bnt_CleanФильтрНомерДог = New System.Windows.Forms.Button()
        Me.btn_CleanФильтрДатаДог = New System.Windows.Forms.Button()
        Me.btn_CleanФильтрЛесполь = New System.Windows.Forms.Button()
        Me.btn_CleanФильтрОПФКраткое = New System.Windows.Forms.Button()
        Me.btn_CleanФильтрПравоПольз = New System.Windows.Forms.Button()
        Me.btn_CleanФильтрВидыИспольз = New System.Windows.Forms.Button()
        Me.btn_CleanФильтрПрекращен = New System.Windows.Forms.Button()
        Me.dtpicker_ФильтрДатаДог = New System.Windows.Forms.DateTimePicker()
        Me.cmbox_ФильтрНомерДог = New System.Windows.Forms.ComboBox()
        Me.cmbox_ФильтрДатаДог = New System.Windows.Forms.ComboBox()
        Me.btn_Отчет = New System.Windows.Forms.Button()
        Me.btn_Лесопольз = New System.Windows.Forms.Button()
        Me.tbLayout_01_Main.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.dtGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bdNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bdNavigator.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tblayoutPanel_Фильтры.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbLayout_01_Main
        '
        Me.tbLayout_01_Main.ColumnCount = 5
        Me.tbLayout_01_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
        Me.tbLayout_01_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbLayout_01_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
        Me.tbLayout_01_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 240.0!))
        Me.tbLayout_01_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
        Me.tbLayout_01_Main.Controls.Add(Me.Label6, 0, 0)
        Me.tbLayout_01_Main.Controls.Add(Me.TableLayoutPanel1, 1, 2)
        Me.tbLayout_01_Main.Controls.Add(Me.btn_NewContract, 3, 2)
        Me.tbLayout_01_Main.Controls.Add(Me.btn_EditContract, 3, 4)
        Me.tbLayout_01_Main.Controls.Add(Me.btn_DeleteContract, 3, 6)
        Me.tbLayout_01_Main.Controls.Add(Me.btn_Close, 3, 13)
        Me.tbLayout_01_Main.Controls.Add(Me.GroupBox1, 3, 12)
        Me.tbLayout_01_Main.Controls.Add(Me.btn_Отчет, 3, 8)
        Me.tbLayout_01_Main.Controls.Add(Me.btn_Лесопольз, 3, 10)
        Me.tbLayout_01_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbLayout_01_Main.Location = New System.Drawing.Point(0, 0)
        Me.tbLayout_01_Main.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tbLayout_01_Main.Name = "tbLayout_01_Main"
        Me.tbLayout_01_Main.RowCount = 15
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 6.0!))
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 6.0!))
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 6.0!))
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 6.0!))
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 6.0!))
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 6.0!))
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tbLayout_01_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.tbLayout_01_Main.Size = New System.Drawing.Size(1253, 726)
        Me.tbLayout_01_Main.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Gray
        Me.tbLayout_01_Main.SetColumnSpan(Me.Label6, 5)
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(1253, 40)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Список  договоров"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.dtGrid, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.bdNavigator, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(16, 48)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.tbLayout_01_Main.SetRowSpan(Me.TableLayoutPanel1, 12)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(968, 671)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'dtGrid
        '
        Me.dtGrid.AllowUserToAddRows = False
        Me.dtGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dtGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dtGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dtGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dtGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dtGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dtGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.dtGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dtGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtGrid.DefaultCellStyle = DataGridViewCellStyle10
        Me.dtGrid.Location = New System.Drawing.Point(0, 0)
        Me.dtGrid.Margin = New System.Windows.Forms.Padding(0)
        Me.dtGrid.MultiSelect = False
        Me.dtGrid.Name = "dtGrid"
        Me.dtGrid.ReadOnly = True
        Me.dtGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dtGrid.RowHeadersVisible = False
        Me.dtGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtGrid.Size = New System.Drawing.Size(968, 649)
        Me.dtGrid.TabIndex = 0
        '
        'bdNavigator
        '
        Me.bdNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.bdNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.bdNavigator.CountItemFormat = "из {0}"
        Me.bdNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.bdNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem})
        Me.bdNavigator.Location = New System.Drawing.Point(0, 649)
        Me.bdNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.bdNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.bdNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.bdNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.bdNavigator.Name = "bdNavigator"
        Me.bdNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.bdNavigator.Size = New System.Drawing.Size(968, 22)
        Me.bdNavigator.TabIndex = 1
        Me.bdNavigator.Text = "BindingNavigator1"
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 19)
        Me.BindingNavigatorAddNewItem.Text = "Добавить"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(36, 19)
        Me.BindingNavigatorCountItem.Text = "из {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Общее число элементов"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 19)
        Me.BindingNavigatorDeleteItem.Text = "Удалить"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 19)
        Me.BindingNavigatorMoveFirstItem.Text = "Переместить в начало"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 19)
        Me.BindingNavigatorMovePreviousItem.Text = "Переместить назад"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 22)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Положение"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(43, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Текущее положение"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 22)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 19)
        Me.BindingNavigatorMoveNextItem.Text = "Переместить вперед"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 19)
        Me.BindingNavigatorMoveLastItem.Text = "Переместить в конец"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 22)
        '
        'btn_NewContract
        '
        Me.btn_NewContract.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn_NewContract.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_NewContract.Location = New System.Drawing.Point(1003, 48)
        Me.btn_NewContract.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_NewContract.Name = "btn_NewContract"
        Me.btn_NewContract.Size = New System.Drawing.Size(234, 30)
        Me.btn_NewContract.TabIndex = 2
        Me.btn_NewContract.Tag = "1"
        Me.btn_NewContract.Text = "Ввод договора"
        Me.btn_NewContract.UseVisualStyleBackColor = True
        '
        'btn_EditContract
        '
        Me.btn_EditContract.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn_EditContract.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_EditContract.Location = New System.Drawing.Point(1003, 88)
        Me.btn_EditContract.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_EditContract.Name = "btn_EditContract"
        Me.btn_EditContract.Size = New System.Drawing.Size(234, 30)
        Me.btn_EditContract.TabIndex = 2
        Me.btn_EditContract.Tag = "2"
        Me.btn_EditContract.Text = "Редактирование договора"
        Me.btn_EditContract.UseVisualStyleBackColor = True
        '
        'btn_DeleteContract
        '
        Me.btn_DeleteContract.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn_DeleteContract.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_DeleteContract.Location = New System.Drawing.Point(1003, 128)
        Me.btn_DeleteContract.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_DeleteContract.Name = "btn_DeleteContract"
        Me.btn_DeleteContract.Size = New System.Drawing.Size(234, 30)
        Me.btn_DeleteContract.TabIndex = 2
        Me.btn_DeleteContract.Tag = "3"
        Me.btn_DeleteContract.Text = "Удаление договора"
        Me.btn_DeleteContract.UseVisualStyleBackColor = True
        '
        'btn_Close
        '
        Me.btn_Close.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn_Close.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_Close.Location = New System.Drawing.Point(1003, 689)
        Me.btn_Close.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(234, 30)
        Me.btn_Close.TabIndex = 2
        Me.btn_Close.Text = "Выход"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.tblayoutPanel_Фильтры)
        Me.GroupBox1.Location = New System.Drawing.Point(1003, 249)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(234, 435)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Фильтры"
        '
        'tblayoutPanel_Фильтры
        '
        Me.tblayoutPanel_Фильтры.ColumnCount = 2
        Me.tblayoutPanel_Фильтры.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblayoutPanel_Фильтры.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.Label1, 0, 0)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.btn_CleanФильтрЛесво, 1, 1)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.Label2, 0, 2)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.Label3, 0, 4)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.cmbox_ФильтрЛесполь, 0, 7)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.Label4, 0, 6)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.Label5, 0, 8)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.cmbox_ФильтрОПФКраткое, 0, 9)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.Label7, 0, 10)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.cmbox_ФильтрПравоПольз, 0, 11)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.Label8, 0, 12)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.cmbox_ФильтрВидыИспольз, 0, 13)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.Label9, 0, 14)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.cmbox_ФильтрЛесво, 0, 1)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.cmbox_ФильтрПрекращен, 0, 15)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.TableLayoutPanel3, 0, 16)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.bnt_CleanФильтрНомерДог, 1, 3)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.btn_CleanФильтрДатаДог, 1, 5)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.btn_CleanФильтрЛесполь, 1, 7)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.btn_CleanФильтрОПФКраткое, 1, 9)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.btn_CleanФильтрПравоПольз, 1, 11)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.btn_CleanФильтрВидыИспольз, 1, 13)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.btn_CleanФильтрПрекращен, 1, 15)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.dtpicker_ФильтрДатаДог, 1, 4)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.cmbox_ФильтрНомерДог, 0, 3)
        Me.tblayoutPanel_Фильтры.Controls.Add(Me.cmbox_ФильтрДатаДог, 0, 5)
        Me.tblayoutPanel_Фильтры.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblayoutPanel_Фильтры.Location = New System.Drawing.Point(3, 17)
        Me.tblayoutPanel_Фильтры.Name = "tblayoutPanel_Фильтры"
        Me.tblayoutPanel_Фильтры.RowCount = 17
        Me.tblayoutPanel_Фильтры.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tblayoutPanel_Фильтры.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tblayoutPanel_Фильтры.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tblayoutPanel_Фильтры.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tblayoutPanel_Фильтры.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tblayoutPanel_Фильтры.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tblayoutPanel_Фильтры.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tblayoutPanel_Фильтры.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tblayoutPanel_Фильтры.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tblayoutPanel_Фильтры.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tblayoutPanel_Фильтры.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tblayoutPanel_Фильтры.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tblayoutPanel_Фильтры.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tblayoutPanel_Фильтры.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tblayoutPanel_Фильтры.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tblayoutPanel_Фильтры.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tblayoutPanel_Фильтры.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblayoutPanel_Фильтры.Size = New System.Drawing.Size(228, 415)
        Me.tblayoutPanel_Фильтры.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(194, 22)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Лесничество"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btn_CleanФильтрЛесво
        '
        Me.btn_CleanФильтрЛесво.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn_CleanФильтрЛесво.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_CleanФильтрЛесво.Location = New System.Drawing.Point(203, 24)
        Me.btn_CleanФильтрЛесво.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_CleanФильтрЛесво.Name = "btn_CleanФильтрЛесво"
        Me.btn_CleanФильтрЛесво.Size = New System.Drawing.Size(22, 22)
        Me.btn_CleanФильтрЛесво.TabIndex = 2
        Me.btn_CleanФильтрЛесво.Text = "X"
        Me.btn_CleanФильтрЛесво.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(194, 22)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Номер договора"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(194, 22)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Дата договора"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbox_ФильтрЛесполь
        '
        Me.cmbox_ФильтрЛесполь.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbox_ФильтрЛесполь.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbox_ФильтрЛесполь.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbox_ФильтрЛесполь.FormattingEnabled = True
        Me.cmbox_ФильтрЛесполь.Location = New System.Drawing.Point(3, 169)
        Me.cmbox_ФильтрЛесполь.Name = "cmbox_ФильтрЛесполь"
        Me.cmbox_ФильтрЛесполь.Size = New System.Drawing.Size(194, 21)
        Me.cmbox_ФильтрЛесполь.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(194, 22)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Лесопользователь"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 192)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(194, 22)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "ОПФ краткое"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbox_ФильтрОПФКраткое
        '
        Me.cmbox_ФильтрОПФКраткое.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbox_ФильтрОПФКраткое.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbox_ФильтрОПФКраткое.FormattingEnabled = True
        Me.cmbox_ФильтрОПФКраткое.Location = New System.Drawing.Point(3, 217)
        Me.cmbox_ФильтрОПФКраткое.Name = "cmbox_ФильтрОПФКраткое"
        Me.cmbox_ФильтрОПФКраткое.Size = New System.Drawing.Size(194, 21)
        Me.cmbox_ФильтрОПФКраткое.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 240)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(194, 22)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Право пользования"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbox_ФильтрПравоПольз
        '
        Me.cmbox_ФильтрПравоПольз.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbox_ФильтрПравоПольз.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbox_ФильтрПравоПольз.FormattingEnabled = True
        Me.cmbox_ФильтрПравоПольз.Location = New System.Drawing.Point(3, 265)
        Me.cmbox_ФильтрПравоПольз.Name = "cmbox_ФильтрПравоПольз"
        Me.cmbox_ФильтрПравоПольз.Size = New System.Drawing.Size(194, 21)
        Me.cmbox_ФильтрПравоПольз.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 288)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(194, 22)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Виды использования"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbox_ФильтрВидыИспольз
        '
        Me.cmbox_ФильтрВидыИспольз.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbox_ФильтрВидыИспольз.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbox_ФильтрВидыИспольз.DropDownWidth = 200
        Me.cmbox_ФильтрВидыИспольз.FormattingEnabled = True
        Me.cmbox_ФильтрВидыИспольз.Location = New System.Drawing.Point(3, 313)
        Me.cmbox_ФильтрВидыИспольз.Name = "cmbox_ФильтрВидыИспольз"
        Me.cmbox_ФильтрВидыИспольз.Size = New System.Drawing.Size(194, 21)
        Me.cmbox_ФильтрВидыИспольз.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 336)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(194, 22)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Прекращен"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbox_ФильтрЛесво
        '
        Me.cmbox_ФильтрЛесво.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbox_ФильтрЛесво.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbox_ФильтрЛесво.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbox_ФильтрЛесво.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbox_ФильтрЛесво.FormattingEnabled = True
        Me.cmbox_ФильтрЛесво.Location = New System.Drawing.Point(3, 25)
        Me.cmbox_ФильтрЛесво.Name = "cmbox_ФильтрЛесво"
        Me.cmbox_ФильтрЛесво.Size = New System.Drawing.Size(194, 21)
        Me.cmbox_ФильтрЛесво.TabIndex = 1
        '
        'cmbox_ФильтрПрекращен
        '
        Me.cmbox_ФильтрПрекращен.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbox_ФильтрПрекращен.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbox_ФильтрПрекращен.FormattingEnabled = True
        Me.cmbox_ФильтрПрекращен.Location = New System.Drawing.Point(3, 361)
        Me.cmbox_ФильтрПрекращен.Name = "cmbox_ФильтрПрекращен"
        Me.cmbox_ФильтрПрекращен.Size = New System.Drawing.Size(194, 21)
        Me.cmbox_ФильтрПрекращен.TabIndex = 1
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.tblayoutPanel_Фильтры.SetColumnSpan(Me.TableLayoutPanel3, 2)
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.btn_ФильтрИскать, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.btn_CleanAll, 1, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 384)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(198, 26)
        Me.TableLayoutPanel3.TabIndex = 4
        '
        'btn_ФильтрИскать
        '
        Me.btn_ФильтрИскать.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn_ФильтрИскать.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_ФильтрИскать.Location = New System.Drawing.Point(3, 2)
        Me.btn_ФильтрИскать.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_ФильтрИскать.Name = "btn_ФильтрИскать"
        Me.btn_ФильтрИскать.Size = New System.Drawing.Size(93, 22)
        Me.btn_ФильтрИскать.TabIndex = 2
        Me.btn_ФильтрИскать.Text = "Показать"
        Me.btn_ФильтрИскать.UseVisualStyleBackColor = True
        '
        'btn_CleanAll
        '
        Me.btn_CleanAll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn_CleanAll.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_CleanAll.Location = New System.Drawing.Point(102, 2)
        Me.btn_CleanAll.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_CleanAll.Name = "btn_CleanAll"
        Me.btn_CleanAll.Size = New System.Drawing.Size(93, 22)
        Me.btn_CleanAll.TabIndex = 2
        Me.btn_CleanAll.Text = "Сбросить"
        Me.btn_CleanAll.UseVisualStyleBackColor = True
        '
        'bnt_CleanФильтрНомерДог
        '
        Me.bnt_CleanФильтрНомерДог.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.bnt_CleanФильтрНомерДог.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.bnt_CleanФильтрНомерДог.Location = New System.Drawing.Point(203, 72)
        Me.bnt_CleanФильтрНомерДог.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.bnt_CleanФильтрНомерДог.Name = "bnt_CleanФильтрНомерДог"
        Me.bnt_CleanФильтрНомерДог.Size = New System.Drawing.Size(22, 22)
        Me.bnt_CleanФильтрНомерДог.TabIndex = 2
        Me.bnt_CleanФильтрНомерДог.Text = "X"
        Me.bnt_CleanФильтрНомерДог.UseVisualStyleBackColor = True
        '
        'btn_CleanФильтрДатаДог
        '
        Me.btn_CleanФильтрДатаДог.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn_CleanФильтрДатаДог.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_CleanФильтрДатаДог.Location = New System.Drawing.Point(203, 120)
        Me.btn_CleanФильтрДатаДог.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_CleanФильтрДатаДог.Name = "btn_CleanФильтрДатаДог"
        Me.btn_CleanФильтрДатаДог.Size = New System.Drawing.Size(22, 22)
        Me.btn_CleanФильтрДатаДог.TabIndex = 2
        Me.btn_CleanФильтрДатаДог.Text = "X"
        Me.btn_CleanФильтрДатаДог.UseVisualStyleBackColor = True
        '
        'btn_CleanФильтрЛесполь
        '
        Me.btn_CleanФильтрЛесполь.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn_CleanФильтрЛесполь.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_CleanФильтрЛесполь.Location = New System.Drawing.Point(203, 168)
        Me.btn_CleanФильтрЛесполь.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_CleanФильтрЛесполь.Name = "btn_CleanФильтрЛесполь"
        Me.btn_CleanФильтрЛесполь.Size = New System.Drawing.Size(22, 22)
        Me.btn_CleanФильтрЛесполь.TabIndex = 2
        Me.btn_CleanФильтрЛесполь.Text = "X"
        Me.btn_CleanФильтрЛесполь.UseVisualStyleBackColor = True
        '
        'btn_CleanФильтрОПФКраткое
        '
        Me.btn_CleanФильтрОПФКраткое.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn_CleanФильтрОПФКраткое.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_CleanФильтрОПФКраткое.Location = New System.Drawing.Point(203, 216)
        Me.btn_CleanФильтрОПФКраткое.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_CleanФильтрОПФКраткое.Name = "btn_CleanФильтрОПФКраткое"
        Me.btn_CleanФильтрОПФКраткое.Size = New System.Drawing.Size(22, 22)
        Me.btn_CleanФильтрОПФКраткое.TabIndex = 2
        Me.btn_CleanФильтрОПФКраткое.Text = "X"
        Me.btn_CleanФильтрОПФКраткое.UseVisualStyleBackColor = True
        '
        'btn_CleanФильтрПравоПольз
        '
        Me.btn_CleanФильтрПравоПольз.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn_CleanФильтрПравоПольз.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_CleanФильтрПравоПольз.Location = New System.Drawing.Point(203, 264)
        Me.btn_CleanФильтрПравоПольз.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_CleanФильтрПравоПольз.Name = "btn_CleanФильтрПравоПольз"
        Me.btn_CleanФильтрПравоПольз.Size = New System.Drawing.Size(22, 22)
        Me.btn_CleanФильтрПравоПольз.TabIndex = 2
        Me.btn_CleanФильтрПравоПольз.Text = "X"
        Me.btn_CleanФильтрПравоПольз.UseVisualStyleBackColor = True
        '
        'btn_CleanФильтрВидыИспольз
        '
        Me.btn_CleanФильтрВидыИспольз.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn_CleanФильтрВидыИспольз.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_CleanФильтрВидыИспольз.Location = New System.Drawing.Point(203, 312)
        Me.btn_CleanФильтрВидыИспольз.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_CleanФильтрВидыИспольз.Name = "btn_CleanФильтрВидыИспольз"
        Me.btn_CleanФильтрВидыИспольз.Size = New System.Drawing.Size(22, 22)
        Me.btn_CleanФильтрВидыИспольз.TabIndex = 2
        Me.btn_CleanФильтрВидыИспольз.Text = "X"
        Me.btn_CleanФильтрВидыИспольз.UseVisualStyleBackColor = True
        '
        'btn_CleanФильтрПрекращен
        '
        Me.btn_CleanФильтрПрекращен.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn_CleanФильтрПрекращен.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_CleanФильтрПрекращен.Location = New System.Drawing.Point(203, 360)
        Me.btn_CleanФильтрПрекращен.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_CleanФильтрПрекращен.Name = "btn_CleanФильтрПрекращен"
        Me.btn_CleanФильтрПрекращен.Size = New System.Drawing.Size(22, 22)
        Me.btn_CleanФильтрПрекращен.TabIndex = 2
        Me.btn_CleanФильтрПрекращен.Text = "X"
        Me.btn_CleanФильтрПрекращен.UseVisualStyleBackColor = True
        '
        'dtpicker_ФильтрДатаДог
        '
        Me.dtpicker_ФильтрДатаДог.Location = New System.Drawing.Point(203, 99)
        Me.dtpicker_ФильтрДатаДог.Name = "dtpicker_ФильтрДатаДог"
        Me.dtpicker_ФильтрДатаДог.Size = New System.Drawing.Size(22, 21)
        Me.dtpicker_ФильтрДатаДог.TabIndex = 3
        Me.dtpicker_ФильтрДатаДог.Visible = False
        '
        'cmbox_ФильтрНомерДог
        '
        Me.cmbox_ФильтрНомерДог.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbox_ФильтрНомерДог.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbox_ФильтрНомерДог.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbox_ФильтрНомерДог.FormattingEnabled = True
        Me.cmbox_ФильтрНомерДог.Location = New System.Drawing.Point(3, 73)
        Me.cmbox_ФильтрНомерДог.Name = "cmbox_ФильтрНомерДог"
        Me.cmbox_ФильтрНомерДог.Size = New System.Drawing.Size(194, 21)
        Me.cmbox_ФильтрНомерДог.TabIndex = 1
        '
        'cmbox_ФильтрДатаДог
        '
        Me.cmbox_ФильтрДатаДог.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbox_ФильтрДатаДог.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbox_ФильтрДатаДог.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbox_ФильтрДатаДог.FormattingEnabled = True
        Me.cmbox_ФильтрДатаДог.Location = New System.Drawing.Point(3, 121)
        Me.cmbox_ФильтрДатаДог.Name = "cmbox_ФильтрДатаДог"
        Me.cmbox_ФильтрДатаДог.Size = New System.Drawing.Size(194, 21)
        Me.cmbox_ФильтрДатаДог.TabIndex = 1
        '
        'btn_Отчет
        '
        Me.btn_Отчет.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn_Отчет.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_Отчет.Location = New System.Drawing.Point(1003, 168)
        Me.btn_Отчет.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_Отчет.Name = "btn_Отчет"
        Me.btn_Отчет.Size = New System.Drawing.Size(234, 30)
        Me.btn_Отчет.TabIndex = 2
        Me.btn_Отчет.Tag = "3"
        Me.btn_Отчет.Text = "Отчёт по договору"
        Me.btn_Отчет.UseVisualStyleBackColor = True
        '
        'btn_Лесопольз
        '
        Me.btn_Лесопольз.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btn_Лесопольз.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_Лесопольз.Location = New System.Drawing.Point(1003, 208)
        Me.btn_Лесопольз.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_Лесопольз.Name = "btn_Лесопольз"
        Me.btn_Лесопольз.Size = New System.Drawing.Size(234, 30)
        Me.btn_Лесопольз.TabIndex = 2
        Me.btn_Лесопольз.Text = "Информация о лесопользователе"
        Me.btn_Лесопольз.UseVisualStyleBackColor = True
        '
        'frmДоговоры
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1253, 726)
        Me.Controls.Add(Me.tbLayout_01_Main)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "frmДоговоры"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ведение договоров"
        Me.tbLayout_01_Main.ResumeLayout(False)
        Me.tbLayout_01_Main.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.dtGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bdNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bdNavigator.ResumeLayout(False)
        Me.bdNavigator.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.tblayoutPanel_Фильтры.ResumeLayout(False)
        Me.tblayoutPanel_Фильтры.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tbLayout_01_Main As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btn_NewContract As System.Windows.Forms.Button
    Friend WithEvents btn_EditContract As System.Windows.Forms.Button
    Friend WithEvents btn_DeleteContract As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Лесопольз As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents dtGrid As System.Windows.Forms.DataGridView
    Friend WithEvents bdNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tblayoutPanel_Фильтры As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbox_ФильтрЛесполь As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpicker_ФильтрДатаДог As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbox_ФильтрОПФКраткое As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbox_ФильтрПравоПольз As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbox_ФильтрВидыИспольз As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbox_ФильтрЛесво As System.Windows.Forms.ComboBox
    Friend WithEvents cmbox_ФильтрПрекращен As System.Windows.Forms.ComboBox
    Friend WithEvents btn_CleanФильтрЛесво As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btn_ФильтрИскать As System.Windows.Forms.Button
    Friend WithEvents btn_CleanAll As System.Windows.Forms.Button
    Friend WithEvents bnt_CleanФильтрНомерДог As System.Windows.Forms.Button
    Friend WithEvents btn_CleanФильтрДатаДог As System.Windows.Forms.Button
    Friend WithEvents btn_CleanФильтрЛесполь As System.Windows.Forms.Button
    Friend WithEvents btn_CleanФильтрОПФКраткое As System.Windows.Forms.Button
    Friend WithEvents btn_CleanФильтрПравоПольз As System.Windows.Forms.Button
    Friend WithEvents btn_CleanФильтрВидыИспольз As System.Windows.Forms.Button
    Friend WithEvents btn_CleanФильтрПрекращен As System.Windows.Forms.Button
    Friend WithEvents cmbox_ФильтрНомерДог As System.Windows.Forms.ComboBox
    Friend WithEvents cmbox_ФильтрДатаДог As System.Windows.Forms.ComboBox
    Friend WithEvents btn_Отчет As System.Windows.Forms.Button
End Class
