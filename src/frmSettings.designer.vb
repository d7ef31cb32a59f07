<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits sNamespace.GarvilixControls.sForm

    'Форма переопределяет метод Dispose для очистки списка компонентов.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSize = New sNamespace.GarvilixControls.sLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMinSize = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.sbUpdate = New sNamespace.GarvilixControls.sSelectedBox()
        Me.chkRememberStartDate = New sNamespace.GarvilixControls.sCheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtMaxSize = New System.Windows.Forms.TextBox()
        Me.btnCheckUpdate = New sNamespace.GarvilixControls.sButton()
        Me.chkToTray = New sNamespace.GarvilixControls.sCheckBox()
        Me.chkNoError = New sNamespace.GarvilixControls.sCheckBox()
        Me.chkSendErrors = New sNamespace.GarvilixControls.sCheckBox()
        Me.tsButtons = New sNamespace.GarvilixControls.sToolStrip()
        Me.btnExit = New sNamespace.GarvilixControls.sToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New sNamespace.GarvilixControls.sToolStripButton()
        Me.btnOK = New sNamespace.GarvilixControls.sToolStripButton()
        Me.pnlMain.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tsButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pnlMain.Controls.Add(Me.TableLayoutPanel1)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(4, 22)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Padding = New System.Windows.Forms.Padding(8)
        Me.pnlMain.Size = New System.Drawing.Size(645, 376)
        Me.pnlMain.TabIndex = 26
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 7
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 179.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 78.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 104.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 37.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.5!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblSize, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtMinSize, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.sbUpdate, 2, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.chkRememberStartDate, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtMaxSize, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCheckUpdate, 5, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.chkToTray, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.chkNoError, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.chkSendErrors, 0, 9)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 8)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 13
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(629, 360)
        Me.TableLayoutPanel1.TabIndex = 20
        '
        'lblSize
        '
        Me.lblSize.Angle = 0!
        Me.lblSize.Border = System.Windows.Forms.AnchorStyles.Bottom
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblSize, 7)
        Me.lblSize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblSize.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblSize.Location = New System.Drawing.Point(3, 0)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(623, 26)
        Me.lblSize.TabIndex = 511
        Me.lblSize.Text = "Запрет на скачивание файлов маленького размера"
        Me.lblSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label3, 2)
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(17, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(251, 26)
        Me.Label3.TabIndex = 509
        Me.Label3.Text = "Минимальный размер загружаемого файла:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMinSize
        '
        Me.txtMinSize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMinSize.Location = New System.Drawing.Point(274, 49)
        Me.txtMinSize.Name = "txtMinSize"
        Me.txtMinSize.Size = New System.Drawing.Size(90, 20)
        Me.txtMinSize.TabIndex = 510
        Me.txtMinSize.Text = "3000"
        Me.txtMinSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label1, 3)
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(370, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(256, 26)
        Me.Label1.TabIndex = 509
        Me.Label1.Text = ", в килобайтах (1024 килобайта = 1 Мб)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label2, 6)
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("PT Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label2.Location = New System.Drawing.Point(17, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(609, 20)
        Me.Label2.TabIndex = 509
        Me.Label2.Text = "Параметр необходимо устанавливать для защиты от скачивания рекламных треков (0 - " & _
    "защита отключена)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label4, 2)
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(3, 232)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(187, 26)
        Me.Label4.TabIndex = 509
        Me.Label4.Text = "Проверять наличие обновлений:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sbUpdate
        '
        Me.sbUpdate.Buttons = "DropDown"
        Me.TableLayoutPanel1.SetColumnSpan(Me.sbUpdate, 3)
        Me.sbUpdate.DataSource = Nothing
        Me.sbUpdate.DisplayMember = ""
        Me.sbUpdate.DropDownControlType = sNamespace.sSelectedBoxDropDownTypes.List
        Me.sbUpdate.ItemHeight = 13
        Me.sbUpdate.Items.AddRange(New Object() {"При запуске", "Раз в день", "Никогда"})
        Me.sbUpdate.Location = New System.Drawing.Point(196, 235)
        Me.sbUpdate.Name = "sbUpdate"
        Me.sbUpdate.ReadOnly = True
        Me.sbUpdate.SelectedIndex = -1
        Me.sbUpdate.Size = New System.Drawing.Size(203, 20)
        Me.sbUpdate.TabIndex = 512
        Me.sbUpdate.TableName = "Markers"
        Me.sbUpdate.ValueMember = ""
        '
        'chkRememberStartDate
        '
        Me.chkRememberStartDate.AutoSize = True
        Me.chkRememberStartDate.BorderColor = System.Drawing.Color.Gray
        Me.chkRememberStartDate.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TableLayoutPanel1.SetColumnSpan(Me.chkRememberStartDate, 7)
        Me.chkRememberStartDate.ContentAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkRememberStartDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkRememberStartDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRememberStartDate.Location = New System.Drawing.Point(3, 111)
        Me.chkRememberStartDate.Name = "chkRememberStartDate"
        Me.chkRememberStartDate.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.chkRememberStartDate.RadioButtonStyle = False
        Me.chkRememberStartDate.Size = New System.Drawing.Size(623, 20)
        Me.chkRememberStartDate.TabIndex = 513
        Me.chkRememberStartDate.Text = "Запоминать дату начала поиска"
        Me.chkRememberStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkRememberStartDate.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label5, 2)
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(17, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(251, 26)
        Me.Label5.TabIndex = 509
        Me.Label5.Text = "Максимальный размер загружаемого файла:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMaxSize
        '
        Me.txtMaxSize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMaxSize.Location = New System.Drawing.Point(274, 75)
        Me.txtMaxSize.Name = "txtMaxSize"
        Me.txtMaxSize.Size = New System.Drawing.Size(90, 20)
        Me.txtMaxSize.TabIndex = 510
        Me.txtMaxSize.Text = "15000"
        Me.txtMaxSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnCheckUpdate
        '
        Me.btnCheckUpdate.BorderColor = System.Drawing.Color.Gray
        Me.btnCheckUpdate.ButtonType = sNamespace.sSelectedBoxButtonTypes.Focus
        Me.btnCheckUpdate.Checked = False
        Me.TableLayoutPanel1.SetColumnSpan(Me.btnCheckUpdate, 2)
        Me.btnCheckUpdate.Description = ""
        Me.btnCheckUpdate.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnCheckUpdate.FirstButton = True
        Me.btnCheckUpdate.LastButton = True
        Me.btnCheckUpdate.Location = New System.Drawing.Point(474, 235)
        Me.btnCheckUpdate.Name = "btnCheckUpdate"
        Me.btnCheckUpdate.Size = New System.Drawing.Size(121, 20)
        Me.btnCheckUpdate.TabIndex = 514
        Me.btnCheckUpdate.Text = "Проверить сейчас"
        Me.btnCheckUpdate.UseVisualStyleBackColor = True
        '
        'chkToTray
        '
        Me.chkToTray.AutoSize = True
        Me.chkToTray.BorderColor = System.Drawing.Color.Gray
        Me.chkToTray.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TableLayoutPanel1.SetColumnSpan(Me.chkToTray, 7)
        Me.chkToTray.ContentAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkToTray.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkToTray.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkToTray.Location = New System.Drawing.Point(3, 147)
        Me.chkToTray.Name = "chkToTray"
        Me.chkToTray.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.chkToTray.RadioButtonStyle = False
        Me.chkToTray.Size = New System.Drawing.Size(623, 20)
        Me.chkToTray.TabIndex = 513
        Me.chkToTray.Text = "Сворачивать в трей"
        Me.chkToTray.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkToTray.UseVisualStyleBackColor = True
        '
        'chkNoError
        '
        Me.chkNoError.AutoSize = True
        Me.chkNoError.BorderColor = System.Drawing.Color.Gray
        Me.chkNoError.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkNoError.Checked = True
        Me.chkNoError.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TableLayoutPanel1.SetColumnSpan(Me.chkNoError, 7)
        Me.chkNoError.ContentAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkNoError.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkNoError.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkNoError.Location = New System.Drawing.Point(3, 173)
        Me.chkNoError.Name = "chkNoError"
        Me.chkNoError.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.chkNoError.RadioButtonStyle = False
        Me.chkNoError.Size = New System.Drawing.Size(623, 20)
        Me.chkNoError.TabIndex = 513
        Me.chkNoError.Text = "Не показывать информационные окна с ошибками"
        Me.chkNoError.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkNoError.UseVisualStyleBackColor = True
        '
        'chkSendErrors
        '
        Me.chkSendErrors.AutoSize = True
        Me.chkSendErrors.BorderColor = System.Drawing.Color.Gray
        Me.chkSendErrors.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TableLayoutPanel1.SetColumnSpan(Me.chkSendErrors, 7)
        Me.chkSendErrors.ContentAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkSendErrors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSendErrors.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkSendErrors.Location = New System.Drawing.Point(3, 199)
        Me.chkSendErrors.Name = "chkSendErrors"
        Me.chkSendErrors.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.chkSendErrors.RadioButtonStyle = False
        Me.chkSendErrors.Size = New System.Drawing.Size(623, 20)
        Me.chkSendErrors.TabIndex = 513
        Me.chkSendErrors.Text = "В случае наличия ошибок, автоматически отправлять отчет разработчику"
        Me.chkSendErrors.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkSendErrors.UseVisualStyleBackColor = True
        '
        'tsButtons
        '
        Me.tsButtons.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.tsButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tsButtons.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsButtons.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnExit, Me.ToolStripSeparator2, Me.btnSave, Me.btnOK})
        Me.tsButtons.Location = New System.Drawing.Point(4, 398)
        Me.tsButtons.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.tsButtons.Name = "tsButtons"
        Me.tsButtons.Padding = New System.Windows.Forms.Padding(2, 1, 2, 0)
        Me.tsButtons.Size = New System.Drawing.Size(645, 25)
        Me.tsButtons.TabIndex = 25
        Me.tsButtons.Text = "SToolStrip2"
        '
        'btnExit
        '
        Me.btnExit.Action = sNamespace.GarvilixControls.ButtonActions.Close
        Me.btnExit.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnExit.Filter = ""
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(57, 21)
        Me.btnExit.Text = "Закрыть"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 24)
        '
        'btnSave
        '
        Me.btnSave.Action = sNamespace.GarvilixControls.ButtonActions.Save
        Me.btnSave.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSave.Filter = ""
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(69, 21)
        Me.btnSave.Text = "Сохранить"
        '
        'btnOK
        '
        Me.btnOK.Action = sNamespace.GarvilixControls.ButtonActions.OK
        Me.btnOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnOK.Filter = ""
        Me.btnOK.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(28, 21)
        Me.btnOK.Text = "ОК"
        '
        'frmSettings
        '
        Me.Attachable = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(653, 427)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.tsButtons)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.Resizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Настройки"
        Me.Controls.SetChildIndex(Me.tsButtons, 0)
        Me.Controls.SetChildIndex(Me.pnlMain, 0)
        Me.pnlMain.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.tsButtons.ResumeLayout(False)
        Me.tsButtons.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tsButtons As sNamespace.GarvilixControls.sToolStrip
    Friend WithEvents btnExit As sNamespace.GarvilixControls.sToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnOK As sNamespace.GarvilixControls.sToolStripButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMinSize As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSave As sNamespace.GarvilixControls.sToolStripButton
    Friend WithEvents lblSize As sNamespace.GarvilixControls.sLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents sbUpdate As sNamespace.GarvilixControls.sSelectedBox
    Friend WithEvents chkRememberStartDate As sNamespace.GarvilixControls.sCheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMaxSize As System.Windows.Forms.TextBox
    Friend WithEvents btnCheckUpdate As sNamespace.GarvilixControls.sButton
    Friend WithEvents chkToTray As sNamespace.GarvilixControls.sCheckBox
    Friend WithEvents chkNoError As sNamespace.GarvilixControls.sCheckBox
    Friend WithEvents chkSendErrors As sNamespace.GarvilixControls.sCheckBox
End Class
