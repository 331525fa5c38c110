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
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(232, 215)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(129, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Print Barcode"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'SmartCodeDeveloperControl1
        '
        Me.SmartCodeDeveloperControl1.AutoSizing = CType(TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeAutoSizing.bcdPixelSize, TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeAutoSizing)
        Me.SmartCodeDeveloperControl1.BackColor = System.Drawing.Color.White
        Me.SmartCodeDeveloperControl1.BarcodeHeightInch = New Decimal(New Integer() {1042, 0, 0, 196608})
        Me.SmartCodeDeveloperControl1.BarcodeHeightMilli = New Decimal(New Integer() {26458, 0, 0, 196608})
        Me.SmartCodeDeveloperControl1.BarcodeWidthInch = New Decimal(New Integer() {3635, 0, 0, 196608})
        Me.SmartCodeDeveloperControl1.BarcodeWidthMilli = New Decimal(New Integer() {92340, 0, 0, 196608})
        Me.SmartCodeDeveloperControl1.BarRatio = 3.0R
        Me.SmartCodeDeveloperControl1.BearersBar = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeBearersBar.bcbNoBar
        Me.SmartCodeDeveloperControl1.BearersBarQuietZone = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeBearersBarQuietZone.bcbQuiet9X
        Me.SmartCodeDeveloperControl1.BearersBarThickness = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeBearersBarThickness.bcbThick2X
        Me.SmartCodeDeveloperControl1.BoundaryZoneXInch = New Decimal(New Integer() {104, 0, 0, 196608})
        Me.SmartCodeDeveloperControl1.BoundaryZoneXMilli = New Decimal(New Integer() {2646, 0, 0, 196608})
        Me.SmartCodeDeveloperControl1.BoundaryZoneYInch = New Decimal(New Integer() {69, 0, 0, 196608})
        Me.SmartCodeDeveloperControl1.BoundaryZoneYMilli = New Decimal(New Integer() {1764, 0, 0, 196608})
        Me.SmartCodeDeveloperControl1.CodabarStartCharacter = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeCodabarStartCharacter.bccAStart
        Me.SmartCodeDeveloperControl1.CodabarStopCharacter = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeCodabarStopCharacter.bccANDStop
        Me.SmartCodeDeveloperControl1.DataMatrixPrefix = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeDataMatrixPrefix.bcnNoPrefix
        Me.SmartCodeDeveloperControl1.DataMatrixShape = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeDataMatrixShape.bcnDataMatrixSquare
        Me.SmartCodeDeveloperControl1.DisplayCheckBar = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeDisplayCheckBar.bcdCheckBar
        Me.SmartCodeDeveloperControl1.DisplayCheckDigitText = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeDisplayCheckDigitText.bcnCheckDigit
        Me.SmartCodeDeveloperControl1.DisplayStartStopCharacter = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeDisplayStartStopCharacter.bcdDisplayStart
        Me.SmartCodeDeveloperControl1.DisplayText = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeDisplayText.bcdDisplayText
        Me.SmartCodeDeveloperControl1.ExtendedStyle = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeExtendedStyle.bcbExtendedStyle
        Me.SmartCodeDeveloperControl1.Extension = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeExtension.bceExtension2
        Me.SmartCodeDeveloperControl1.ForeColor = System.Drawing.Color.Black
        Me.SmartCodeDeveloperControl1.Location = New System.Drawing.Point(12, 23)
        Me.SmartCodeDeveloperControl1.Name = "SmartCodeDeveloperControl1"
        Me.SmartCodeDeveloperControl1.NarrowBarWidthInch = New Decimal(New Integer() {14, 0, 0, 196608})
        Me.SmartCodeDeveloperControl1.NarrowBarWidthMilli = New Decimal(New Integer() {353, 0, 0, 196608})
        Me.SmartCodeDeveloperControl1.PaintSwitch = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodePaintSwitch.bcPaint
        Me.SmartCodeDeveloperControl1.PDF417DataColumns = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeDataColumns.bcgAutomatic
        Me.SmartCodeDeveloperControl1.PDF417ECCLevel = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeECCLevel.bcbECCLevel0
        Me.SmartCodeDeveloperControl1.PDF417RowHeight = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeRowHeight.bcbRowHeight1X
        Me.SmartCodeDeveloperControl1.PDF417Truncated = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeTruncated.bctNotTruncated
        Me.SmartCodeDeveloperControl1.PreviousRotation = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeRotation.bcrRotationNone
        Me.SmartCodeDeveloperControl1.QRECL = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeQRECL.bcbECCLevelLOW
        Me.SmartCodeDeveloperControl1.QRMask = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeQRMask.bcbMaskModeAutomatically
        Me.SmartCodeDeveloperControl1.RegistrationKey = Nothing
        Me.SmartCodeDeveloperControl1.Rotation = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeRotation.bcrRotationNone
        Me.SmartCodeDeveloperControl1.RotationType = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeRotationType.bcRotationUser
        Me.SmartCodeDeveloperControl1.Size = New System.Drawing.Size(349, 100)
        Me.SmartCodeDeveloperControl1.Symbology = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeSymbology.bcEAN128
        Me.SmartCodeDeveloperControl1.TabIndex = 1
        Me.SmartCodeDeveloperControl1.TextAlignment = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeTextAlignment.bcgCenter
        Me.SmartCodeDeveloperControl1.TextDistanceInch = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SmartCodeDeveloperControl1.TextDistanceMilli = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SmartCodeDeveloperControl1.TextFilter = Nothing
        Me.SmartCodeDeveloperControl1.TextPlacement = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeTextPlacement.bcgPlacementBelow
        Me.SmartCodeDeveloperControl1.UPCEInputMode = TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl.BarcodeUPCEInputMode.bcgNormal
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(12, 215)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(129, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Print Preview"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(413, 266)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.SmartCodeDeveloperControl1)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Form1"
        Me.Text = "VB Demo Project - Printing Barcode"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SmartCodeDeveloperControl1 As TechnoRiver.SmartCodeDeveloper.SmartCodeDeveloperControl
    Friend WithEvents Button2 As System.Windows.Forms.Button


End Class
