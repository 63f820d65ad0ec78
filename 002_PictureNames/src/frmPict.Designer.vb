<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmPict
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.imgShow = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.imgShow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'imgShow
        Me.imgShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.imgShow.Image = Global.PictureNames.My.Resources.Resources.Brarerix
        Me.imgShow.Location = New System.Drawing.Point(0, 0)
        Me.imgShow.Name = "imgShow"
        Me.imgShow.Size = New System.Drawing.Size(721, 497)
        Me.imgShow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgShow.TabIndex = 51
        Me.imgShow.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgShow, "Picture size can be changed by dragging the corners with the mouse.  Click on the" & _
                " picture and use arrow keys to browse.")
        'ErrorProvider1
        Me.ErrorProvider1.ContainerControl = Me
        'frmPict
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(721, 497)
        Me.Controls.Add(Me.imgShow)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "frmPict"
        Me.Text = "Brarerix"
        Me.TopMost = True
        CType(Me.imgShow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imgShow As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
