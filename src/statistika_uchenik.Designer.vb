<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class statistika_uchenik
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
        Me.ychenik = New System.Windows.Forms.TextBox()
        Me.close_button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ychenik
        '
        Me.ychenik.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ychenik.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ychenik.Location = New System.Drawing.Point(0, 0)
        Me.ychenik.Multiline = True
        Me.ychenik.Name = "ychenik"
        Me.ychenik.ReadOnly = True
        Me.ychenik.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ychenik.Size = New System.Drawing.Size(400, 376)
        Me.ychenik.TabIndex = 1
        Me.ychenik.TabStop = False
        '
        'close_button
        '
        Me.close_button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.close_button.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.close_button.Location = New System.Drawing.Point(0, 376)
        Me.close_button.Name = "close_button"
        Me.close_button.Size = New System.Drawing.Size(400, 24)
        Me.close_button.TabIndex = 0
        Me.close_button.Text = "Закрыть"
        '
        'statistika_uchenik
        '
        Me.AcceptButton = Me.close_button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.close_button
        Me.ClientSize = New System.Drawing.Size(400, 400)
        Me.Controls.Add(Me.ychenik)
        Me.Controls.Add(Me.close_button)
        Me.Name = "statistika_uchenik"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Результаты ученика"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ychenik As System.Windows.Forms.TextBox
    Friend WithEvents close_button As System.Windows.Forms.Button
End Class
