Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ValidateSatelliteSerialKeyXtraUserControl
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SerialKeyLabel = New System.Windows.Forms.Label()
        Me.SerialKeyTextEdit = New DevExpress.XtraEditors.TextEdit()
        CType(Me.SerialKeyTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SerialKeyLabel
        '
        Me.SerialKeyLabel.Location = New System.Drawing.Point(0, 4)
        Me.SerialKeyLabel.Name = "SerialKeyLabel"
        Me.SerialKeyLabel.Size = New System.Drawing.Size(100, 13)
        Me.SerialKeyLabel.Text = "Clave de serie:"
        '
        'SerialKeyTextEdit
        '
        Me.SerialKeyTextEdit.Location = New System.Drawing.Point(106, 0)
        Me.SerialKeyTextEdit.Name = "SerialKeyTextEdit"
        Me.SerialKeyTextEdit.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SerialKeyTextEdit.Properties.MaxLength = 50
        Me.SerialKeyTextEdit.Size = New System.Drawing.Size(254, 20)
        Me.SerialKeyTextEdit.TabIndex = 0
        '
        'ValidateSatelliteSerialKeyXtraUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SerialKeyTextEdit)
        Me.Controls.Add(Me.SerialKeyLabel)
        Me.Name = "ValidateSatelliteSerialKeyXtraUserControl"
        Me.Size = New System.Drawing.Size(360, 50)
        CType(Me.SerialKeyTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SerialKeyLabel As System.Windows.Forms.Label
    Public WithEvents SerialKeyTextEdit As DevExpress.XtraEditors.TextEdit
End Class
End Namespace
