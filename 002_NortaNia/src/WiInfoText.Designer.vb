<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WiInfoText
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WiInfoText))
        Me.WiText = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'WiText
        '
        Me.WiText.BackColor = System.Drawing.SystemColors.Menu
        Me.WiText.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WiText.Location = New System.Drawing.Point(12, 12)
        Me.WiText.MaximumSize = New System.Drawing.Size(706, 393)
        Me.WiText.MinimumSize = New System.Drawing.Size(706, 393)
        Me.WiText.Name = "WiText"
        Me.WiText.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.WiText.Size = New System.Drawing.Size(706, 393)
        Me.WiText.TabIndex = 0
        Me.WiText.Text = "So ist das"
        '
        'WiInfoText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(730, 417)
        Me.Controls.Add(Me.WiText)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(746, 455)
        Me.MinimumSize = New System.Drawing.Size(746, 455)
        Me.Name = "WiInfoText"
        Me.Text = "Important Information"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WiText As RichTextBox
End Class
