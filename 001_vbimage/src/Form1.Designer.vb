<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SmartCodeDeveloperControl1 = New TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(280, 156)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Save Image"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'SmartCodeDeveloperControl1
        '
        Me.SmartCodeDeveloperControl1.BackColor = System.Drawing.Color.White
        Me.SmartCodeDeveloperControl1.BarcodeHeightInch = New Decimal(New Integer() {1042, 0, 0, 196608})
        Me.SmartCodeDeveloperControl1.BarcodeHeightMilli = New Decimal(New Integer() {26458, 0, 0, 196608})
        Me.SmartCodeDeveloperControl1.BarRatio = 3.0R
        Me.SmartCodeDeveloperControl1.BoundaryZoneXInch = New Decimal(New Integer() {104, 0, 0, 196608})
        Me.SmartCodeDeveloperControl1.BoundaryZoneXMilli = New Decimal(New Integer() {2646, 0, 0, 196608})
        Me.SmartCodeDeveloperControl1.BoundaryZoneYInch = New Decimal(New Integer() {69, 0, 0, 196608})
        Me.SmartCodeDeveloperControl1.BoundaryZoneYMilli = New Decimal(New Integer() {1764, 0, 0, 196608})
        Me.SmartCodeDeveloperControl1.ForeColor = System.Drawing.Color.Black
        Me.SmartCodeDeveloperControl1.Location = New System.Drawing.Point(12, 26)
        Me.SmartCodeDeveloperControl1.Name = "SmartCodeDeveloperControl1"
        Me.SmartCodeDeveloperControl1.NarrowBarWidthInch = New Decimal(New Integer() {14, 0, 0, 196608})
        Me.SmartCodeDeveloperControl1.NarrowBarWidthMilli = New Decimal(New Integer() {353, 0, 0, 196608})
        Me.SmartCodeDeveloperControl1.PreviousRotation = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeRotation.Unknown
        Me.SmartCodeDeveloperControl1.Size = New System.Drawing.Size(373, 100)
        Me.SmartCodeDeveloperControl1.TabIndex = 1
        Me.SmartCodeDeveloperControl1.TextDistanceInch = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SmartCodeDeveloperControl1.TextDistanceMilli = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 226)
        Me.Controls.Add(Me.SmartCodeDeveloperControl1)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Form1"
        Me.Text = "VB Demo Project - Saving Image"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SmartCodeDeveloperControl1 As TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl
End Class
