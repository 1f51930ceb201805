<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyControl
    Inherits System.Windows.Forms.UserControl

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

    Private components As System.ComponentModel.IContainer

    ' The parts have names of their own: LanguageHelper applies a form's resources by control
    ' name, down into this control too.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelCName = New System.Windows.Forms.Label
        Me.TrackBarValue = New System.Windows.Forms.TrackBar
        Me.NumericValue = New System.Windows.Forms.NumericUpDown
        Me.LabelCUnit = New System.Windows.Forms.Label
        Me.LabelCRange = New System.Windows.Forms.Label
        Me.LabelActual = New System.Windows.Forms.Label
        CType(Me.TrackBarValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelCName
        '
        Me.LabelCName.Location = New System.Drawing.Point(3, 8)
        Me.LabelCName.Name = "LabelCName"
        Me.LabelCName.Size = New System.Drawing.Size(110, 18)
        '
        'TrackBarValue
        '
        Me.TrackBarValue.AutoSize = False
        Me.TrackBarValue.Location = New System.Drawing.Point(131, 4)
        Me.TrackBarValue.Name = "TrackBarValue"
        Me.TrackBarValue.Size = New System.Drawing.Size(200, 26)
        Me.TrackBarValue.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'NumericValue
        '
        Me.NumericValue.Location = New System.Drawing.Point(335, 5)
        Me.NumericValue.Name = "NumericValue"
        Me.NumericValue.Size = New System.Drawing.Size(70, 21)
        '
        'LabelCUnit
        '
        Me.LabelCUnit.Location = New System.Drawing.Point(408, 8)
        Me.LabelCUnit.Name = "LabelCUnit"
        Me.LabelCUnit.Size = New System.Drawing.Size(28, 18)
        '
        'LabelCRange
        '
        Me.LabelCRange.Location = New System.Drawing.Point(431, 8)
        Me.LabelCRange.Name = "LabelCRange"
        Me.LabelCRange.Size = New System.Drawing.Size(80, 18)
        '
        'LabelActual
        '
        Me.LabelActual.Location = New System.Drawing.Point(515, 8)
        Me.LabelActual.Name = "LabelActual"
        Me.LabelActual.Size = New System.Drawing.Size(90, 18)
        '
        'MyControl
        '
        Me.Controls.Add(Me.LabelCName)
        Me.Controls.Add(Me.TrackBarValue)
        Me.Controls.Add(Me.NumericValue)
        Me.Controls.Add(Me.LabelCUnit)
        Me.Controls.Add(Me.LabelCRange)
        Me.Controls.Add(Me.LabelActual)
        Me.Name = "MyControl"
        Me.Size = New System.Drawing.Size(610, 32)
        CType(Me.TrackBarValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelCName As System.Windows.Forms.Label
    Friend WithEvents TrackBarValue As System.Windows.Forms.TrackBar
    Friend WithEvents NumericValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelCUnit As System.Windows.Forms.Label
    Friend WithEvents LabelCRange As System.Windows.Forms.Label
    Friend WithEvents LabelActual As System.Windows.Forms.Label
End Class
