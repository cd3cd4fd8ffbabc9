Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class xCNC250010
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.ValidateSatelliteSerialKeyXtraUserControl1 = New LORVAVEX.MINETRA.WinForms.Chk_Net.Controls.ValidateSatelliteSerialKeyXtraUserControl()
        Me.AcceptSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CancelSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'ValidateSatelliteSerialKeyXtraUserControl1
        '
        Me.ValidateSatelliteSerialKeyXtraUserControl1.Location = New System.Drawing.Point(12, 12)
        Me.ValidateSatelliteSerialKeyXtraUserControl1.Name = "ValidateSatelliteSerialKeyXtraUserControl1"
        Me.ValidateSatelliteSerialKeyXtraUserControl1.Size = New System.Drawing.Size(360, 50)
        Me.ValidateSatelliteSerialKeyXtraUserControl1.TabIndex = 0
        '
        'AcceptSimpleButton
        '
        Me.AcceptSimpleButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.AcceptSimpleButton.ImageOptions.Image = My.Resources.Resources.Symbol_Check
        Me.AcceptSimpleButton.Location = New System.Drawing.Point(216, 72)
        Me.AcceptSimpleButton.Name = "AcceptSimpleButton"
        Me.AcceptSimpleButton.Size = New System.Drawing.Size(75, 23)
        Me.AcceptSimpleButton.TabIndex = 1
        Me.AcceptSimpleButton.Text = "&Aceptar"
        '
        'CancelSimpleButton
        '
        Me.CancelSimpleButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelSimpleButton.ImageOptions.Image = My.Resources.Resources.Symbol_Delete_12x12
        Me.CancelSimpleButton.Location = New System.Drawing.Point(297, 72)
        Me.CancelSimpleButton.Name = "CancelSimpleButton"
        Me.CancelSimpleButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelSimpleButton.TabIndex = 2
        Me.CancelSimpleButton.Text = "Cancelar"
        '
        'xCNC250010
        '
        Me.AcceptButton = Me.AcceptSimpleButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelSimpleButton
        Me.ClientSize = New System.Drawing.Size(384, 107)
        Me.Controls.Add(Me.CancelSimpleButton)
        Me.Controls.Add(Me.AcceptSimpleButton)
        Me.Controls.Add(Me.ValidateSatelliteSerialKeyXtraUserControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "xCNC250010"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CLAVE DE SERIE DEL SATÉLITE"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ValidateSatelliteSerialKeyXtraUserControl1 As LORVAVEX.MINETRA.WinForms.Chk_Net.Controls.ValidateSatelliteSerialKeyXtraUserControl
    Friend WithEvents AcceptSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelSimpleButton As DevExpress.XtraEditors.SimpleButton
End Class
End Namespace
