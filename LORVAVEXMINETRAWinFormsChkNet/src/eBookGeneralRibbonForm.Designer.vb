<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eBookGeneralRibbonForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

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
        Me.components = New System.ComponentModel.Container()
        Me.RibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.RibbonStatusBar = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.FormNameBarStaticItem = New DevExpress.XtraBars.BarStaticItem()
        Me.UserNameBarStaticItem = New DevExpress.XtraBars.BarStaticItem()
        Me.ProgramMessageBarStaticItem = New DevExpress.XtraBars.BarStaticItem()
        Me.ClientPanel = New DevExpress.XtraEditors.PanelControl()
        Me.GeneralSmallImageCollection = New DevExpress.Utils.ImageCollection(Me.components)
        Me.RepositoryItemProgressBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GeneralSmallImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl
        '
        Me.RibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl.Name = "RibbonControl"
        Me.RibbonControl.Size = New System.Drawing.Size(600, 49)
        '
        'RibbonStatusBar
        '
        Me.RibbonStatusBar.ItemLinks.Add(Me.FormNameBarStaticItem)
        Me.RibbonStatusBar.ItemLinks.Add(Me.UserNameBarStaticItem)
        Me.RibbonStatusBar.ItemLinks.Add(Me.ProgramMessageBarStaticItem)
        Me.RibbonStatusBar.Name = "RibbonStatusBar"
        '
        'FormNameBarStaticItem
        '
        Me.FormNameBarStaticItem.Id = 1
        Me.FormNameBarStaticItem.Name = "FormNameBarStaticItem"
        '
        'UserNameBarStaticItem
        '
        Me.UserNameBarStaticItem.Id = 2
        Me.UserNameBarStaticItem.Name = "UserNameBarStaticItem"
        '
        'ProgramMessageBarStaticItem
        '
        Me.ProgramMessageBarStaticItem.Id = 3
        Me.ProgramMessageBarStaticItem.Name = "ProgramMessageBarStaticItem"
        '
        'ClientPanel
        '
        Me.ClientPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientPanel.Name = "ClientPanel"
        Me.ClientPanel.Size = New System.Drawing.Size(600, 329)
        '
        'eBookGeneralRibbonForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.Controls.Add(Me.ClientPanel)
        Me.Controls.Add(Me.RibbonStatusBar)
        Me.Controls.Add(Me.RibbonControl)
        Me.Name = "eBookGeneralRibbonForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GeneralSmallImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected Friend WithEvents RibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Protected Friend WithEvents RibbonStatusBar As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Protected Friend WithEvents FormNameBarStaticItem As DevExpress.XtraBars.BarStaticItem
    Protected Friend WithEvents UserNameBarStaticItem As DevExpress.XtraBars.BarStaticItem
    Protected Friend WithEvents ProgramMessageBarStaticItem As DevExpress.XtraBars.BarStaticItem
    Protected Friend WithEvents ClientPanel As DevExpress.XtraEditors.PanelControl
    Protected Friend WithEvents GeneralSmallImageCollection As DevExpress.Utils.ImageCollection
    Protected Friend WithEvents RepositoryItemProgressBar1 As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
End Class
