<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrorViewControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.pnlError = New System.Windows.Forms.Panel
        Me.lblErrorEditFeeds = New System.Windows.Forms.LinkLabel
        Me.lblErrorRetry = New System.Windows.Forms.LinkLabel
        Me.pnlError.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlError
        '
        Me.pnlError.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.pnlError.Controls.Add(Me.lblErrorEditFeeds)
        Me.pnlError.Controls.Add(Me.lblErrorRetry)
        Me.pnlError.Location = New System.Drawing.Point(2, 2)
        Me.pnlError.Name = "pnlError"
        Me.pnlError.Size = New System.Drawing.Size(76, 48)
        Me.pnlError.TabIndex = 5
        '
        'lblErrorEditFeeds
        '
        Me.lblErrorEditFeeds.AutoSize = True
        Me.lblErrorEditFeeds.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrorEditFeeds.Location = New System.Drawing.Point(2, 31)
        Me.lblErrorEditFeeds.Name = "lblErrorEditFeeds"
        Me.lblErrorEditFeeds.Size = New System.Drawing.Size(73, 16)
        Me.lblErrorEditFeeds.TabIndex = 4
        Me.lblErrorEditFeeds.TabStop = True
        Me.lblErrorEditFeeds.Text = "Edit Feeds"
        '
        'lblErrorRetry
        '
        Me.lblErrorRetry.AutoSize = True
        Me.lblErrorRetry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrorRetry.Location = New System.Drawing.Point(17, 7)
        Me.lblErrorRetry.Name = "lblErrorRetry"
        Me.lblErrorRetry.Size = New System.Drawing.Size(40, 16)
        Me.lblErrorRetry.TabIndex = 3
        Me.lblErrorRetry.TabStop = True
        Me.lblErrorRetry.Text = "Retry"
        '
        'ErrorView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlError)
        Me.Name = "ErrorView"
        Me.Size = New System.Drawing.Size(81, 54)
        Me.pnlError.ResumeLayout(False)
        Me.pnlError.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlError As System.Windows.Forms.Panel
    Friend WithEvents lblErrorEditFeeds As System.Windows.Forms.LinkLabel
    Friend WithEvents lblErrorRetry As System.Windows.Forms.LinkLabel

End Class
