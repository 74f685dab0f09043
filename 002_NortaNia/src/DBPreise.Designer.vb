<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DBPreise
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DBKopf = New System.Windows.Forms.Label()
        Me.DBLst = New System.Windows.Forms.ListView()
        Me.SuspendLayout()
        '
        'DBKopf
        '
        Me.DBKopf.Location = New System.Drawing.Point(8, 6)
        Me.DBKopf.Name = "DBKopf"
        Me.DBKopf.Size = New System.Drawing.Size(374, 18)
        Me.DBKopf.TabIndex = 0
        '
        'DBLst
        '
        Me.DBLst.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DBLst.Columns.Add("Basis", 70, System.Windows.Forms.HorizontalAlignment.Right)
        Me.DBLst.Columns.Add("Call", 75, System.Windows.Forms.HorizontalAlignment.Right)
        Me.DBLst.Columns.Add("IV", 60, System.Windows.Forms.HorizontalAlignment.Right)
        Me.DBLst.Columns.Add("Put", 75, System.Windows.Forms.HorizontalAlignment.Right)
        Me.DBLst.Columns.Add("IV", 60, System.Windows.Forms.HorizontalAlignment.Right)
        Me.DBLst.FullRowSelect = True
        Me.DBLst.HideSelection = False
        Me.DBLst.Location = New System.Drawing.Point(8, 28)
        Me.DBLst.Name = "DBLst"
        Me.DBLst.Size = New System.Drawing.Size(374, 362)
        Me.DBLst.TabIndex = 1
        Me.DBLst.View = System.Windows.Forms.View.Details
        '
        'DBPreise
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(390, 398)
        Me.Controls.Add(Me.DBLst)
        Me.Controls.Add(Me.DBKopf)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "DBPreise"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "DB-Preise"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DBKopf As System.Windows.Forms.Label
    Friend WithEvents DBLst As System.Windows.Forms.ListView
End Class
