' Replacement for the commercial barcode control that the two programs place on their forms; the
' real one can't be had. It holds the members that the forms use, encodes BarcodeData as GS1-128
' through ZXing.Net, lays it out as bar rectangles and draws them on screen, into an image file
' and into a WMF built with Oxage.Wmf. Properties that don't change that drawing are only kept;
' RegistrationKey is kept only, and no key is held or checked here.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Windows.Forms
Imports Oxage.Wmf

Public Class SmartCodeDeveloperControl
    Inherits Control

    Private Const Dpi As Decimal = 96D
    Private Const MilliPerInch As Decimal = 25.4D
    Private data As String = "12345678"

    Public Enum BarcodeAutoSizing : bcdPixelSize : End Enum
    Public Enum BarcodeBearersBar : bcbNoBar : End Enum
    Public Enum BarcodeBearersBarQuietZone : bcbQuiet9X : End Enum
    Public Enum BarcodeBearersBarThickness : bcbThick2X : End Enum
    Public Enum BarcodeCodabarStartCharacter : bccAStart : End Enum
    Public Enum BarcodeCodabarStopCharacter : bccANDStop : End Enum
    Public Enum BarcodeDataMatrixPrefix : bcnNoPrefix : End Enum
    Public Enum BarcodeDataMatrixShape : bcnDataMatrixSquare : End Enum
    Public Enum BarcodeDisplayCheckBar : bcdCheckBar : End Enum
    Public Enum BarcodeDisplayCheckDigitText : bcnCheckDigit : End Enum
    Public Enum BarcodeDisplayStartStopCharacter : bcdDisplayStart : End Enum
    Public Enum BarcodeDisplayText : bcdDisplayText : End Enum
    Public Enum BarcodeExtendedStyle : bcbExtendedStyle : End Enum
    Public Enum BarcodeExtension : bceExtension2 : End Enum
    Public Enum BarcodePaintSwitch : bcPaint : End Enum
    Public Enum BarcodeDataColumns : bcgAutomatic : End Enum
    Public Enum BarcodeECCLevel : bcbECCLevel0 : End Enum
    Public Enum BarcodeRowHeight : bcbRowHeight1X : End Enum
    Public Enum BarcodeTruncated : bctNotTruncated : End Enum
    Public Enum BarcodeRotation : bcrRotationNone : Unknown : End Enum
    Public Enum BarcodeQRECL : bcbECCLevelLOW : End Enum
    Public Enum BarcodeQRMask : bcbMaskModeAutomatically : End Enum
    Public Enum BarcodeRotationType : bcRotationUser : End Enum
    Public Enum BarcodeSymbology : bcEAN128 : End Enum
    Public Enum BarcodeTextAlignment : bcgCenter : End Enum
    Public Enum BarcodeTextPlacement : bcgPlacementBelow : End Enum
    Public Enum BarcodeUPCEInputMode : bcgNormal : End Enum

    Public Property AutoSizing As BarcodeAutoSizing
    Public Property BearersBar As BarcodeBearersBar
    Public Property BearersBarQuietZone As BarcodeBearersBarQuietZone
    Public Property BearersBarThickness As BarcodeBearersBarThickness
    Public Property CodabarStartCharacter As BarcodeCodabarStartCharacter
    Public Property CodabarStopCharacter As BarcodeCodabarStopCharacter
    Public Property DataMatrixPrefix As BarcodeDataMatrixPrefix
    Public Property DataMatrixShape As BarcodeDataMatrixShape
    Public Property DisplayCheckBar As BarcodeDisplayCheckBar
    Public Property DisplayCheckDigitText As BarcodeDisplayCheckDigitText
    Public Property DisplayStartStopCharacter As BarcodeDisplayStartStopCharacter
    Public Property DisplayText As BarcodeDisplayText
    Public Property ExtendedStyle As BarcodeExtendedStyle
    Public Property Extension As BarcodeExtension
    Public Property PaintSwitch As BarcodePaintSwitch
    Public Property PDF417DataColumns As BarcodeDataColumns
    Public Property PDF417ECCLevel As BarcodeECCLevel
    Public Property PDF417RowHeight As BarcodeRowHeight
    Public Property PDF417Truncated As BarcodeTruncated
    Public Property PreviousRotation As BarcodeRotation
    Public Property Rotation As BarcodeRotation
    Public Property QRECL As BarcodeQRECL
    Public Property QRMask As BarcodeQRMask
    Public Property RotationType As BarcodeRotationType
    Public Property Symbology As BarcodeSymbology
    Public Property TextAlignment As BarcodeTextAlignment
    Public Property TextPlacement As BarcodeTextPlacement
    Public Property UPCEInputMode As BarcodeUPCEInputMode
    Public Property BarRatio As Double = 3.0R
    Public Property RegistrationKey As String
    Public Property TextFilter As String

    ' Each length is held in inches; its ...Milli property is the same value in millimetres.
    Public Property NarrowBarWidthInch As Decimal = 0.014D
    Public Property BarcodeHeightInch As Decimal = 1.042D
    Public Property BarcodeWidthInch As Decimal = 3.635D
    Public Property BoundaryZoneXInch As Decimal = 0.104D
    Public Property BoundaryZoneYInch As Decimal = 0.069D
    Public Property TextDistanceInch As Decimal

    Public Property NarrowBarWidthMilli As Decimal
        Get
            Return NarrowBarWidthInch * MilliPerInch
        End Get
        Set(value As Decimal)
            NarrowBarWidthInch = value / MilliPerInch
        End Set
    End Property

    Public Property BarcodeHeightMilli As Decimal
        Get
            Return BarcodeHeightInch * MilliPerInch
        End Get
        Set(value As Decimal)
            BarcodeHeightInch = value / MilliPerInch
        End Set
    End Property

    Public Property BarcodeWidthMilli As Decimal
        Get
            Return BarcodeWidthInch * MilliPerInch
        End Get
        Set(value As Decimal)
            BarcodeWidthInch = value / MilliPerInch
        End Set
    End Property

    Public Property BoundaryZoneXMilli As Decimal
        Get
            Return BoundaryZoneXInch * MilliPerInch
        End Get
        Set(value As Decimal)
            BoundaryZoneXInch = value / MilliPerInch
        End Set
    End Property

    Public Property BoundaryZoneYMilli As Decimal
        Get
            Return BoundaryZoneYInch * MilliPerInch
        End Get
        Set(value As Decimal)
            BoundaryZoneYInch = value / MilliPerInch
        End Set
    End Property

    Public Property TextDistanceMilli As Decimal
        Get
            Return TextDistanceInch * MilliPerInch
        End Get
        Set(value As Decimal)
            TextDistanceInch = value / MilliPerInch
        End Set
    End Property

    Public Property BarcodeData As String
        Get
            Return data
        End Get
        Set(value As String)
            data = value
            Invalidate()
        End Set
    End Property

    ''' <summary>Returns 0 when BarcodeData can be encoded, 1 when it is empty or holds a character that Code 128 lacks.</summary>
    Public Function Verify() As Integer
        Try
            BarRectangles()
            Return 0
        Catch ex As ArgumentException
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' The bars as rectangles in pixels at 96 dpi: every module is NarrowBarWidth rounded once to
    ''' whole pixels, so that all modules of one width stay alike. Throws ArgumentException when
    ''' the data can't be encoded.
    ''' </summary>
    Private Function BarRectangles() As List(Of Rectangle)
        If String.IsNullOrEmpty(data) Then Throw New ArgumentException("No barcode data.")
        ' ChrW(241) is ZXing's FNC1, which makes Code 128 into GS1-128.
        Dim modules As Boolean() = New ZXing.OneD.Code128Writer().encode(ChrW(241) & data)
        Dim moduleWidth As Integer = Math.Max(1, Pixels(NarrowBarWidthInch))
        Dim result As New List(Of Rectangle)
        Dim i As Integer = 0
        While i < modules.Length
            Dim start As Integer = i
            While i < modules.Length AndAlso modules(i) = modules(start)
                i += 1
            End While
            If modules(start) Then
                result.Add(New Rectangle(Pixels(BoundaryZoneXInch) + start * moduleWidth, Pixels(BoundaryZoneYInch), (i - start) * moduleWidth, Pixels(BarcodeHeightInch)))
            End If
        End While
        Return result
    End Function

    Private Shared Function Pixels(inches As Decimal) As Integer
        Return CInt(Math.Round(inches * Dpi))
    End Function

    ''' <summary>The whole drawing's size, and where the text below the bars starts.</summary>
    Private Sub Measure(bars As List(Of Rectangle), ByRef size As Size, ByRef text As Point)
        Dim first As Rectangle = bars(0)
        Dim last As Rectangle = bars(bars.Count - 1)
        Dim textWidth As Integer = TextRenderer.MeasureText(data, Font).Width
        text = New Point((first.Left + last.Right - textWidth) \ 2, first.Bottom)
        size = New Size(last.Right + first.Left, first.Bottom + Font.Height + first.Top)
    End Sub

    Private Sub Draw(g As Graphics)
        Dim bars As List(Of Rectangle) = BarRectangles()
        Dim size As Size, text As Point
        Measure(bars, size, text)
        Using brush As New SolidBrush(ForeColor)
            g.FillRectangles(brush, bars.ToArray())
        End Using
        TextRenderer.DrawText(g, data, Font, text, ForeColor)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Try
            Draw(e.Graphics)
        Catch ex As ArgumentException
            ' Data that can't be encoded shows no barcode; Verify tells why.
        End Try
    End Sub

    ''' <summary>Saves an image of the control, as it shows on screen, in the given format.</summary>
    Public Sub SaveImageAs(fileName As String, format As ImageFormat)
        Using image As New Bitmap(Width, Height)
            Using g As Graphics = Graphics.FromImage(image)
                g.Clear(BackColor)
                Draw(g)
            End Using
            image.Save(fileName, format)
        End Using
    End Sub

    ''' <summary>
    ''' The barcode as WMF records: a null pen, the background and the bars as rectangles, and the
    ''' data as text. Built from records because a metafile recorded through Graphics stays blank
    ''' under Mono.
    ''' </summary>
    Private Function WmfBytes() As Byte()
        Dim bars As List(Of Rectangle) = BarRectangles()
        Dim size As Size, text As Point
        Measure(bars, size, text)
        Dim wmf As New WmfDocument()
        wmf.Width = size.Width
        wmf.Height = size.Height
        wmf.Format.Unit = Dpi
        wmf.Header.NumberOfObjects = 4
        ' Each object is selected as soon as it is created.
        wmf.AddCreatePenIndirect(Color.Black, PenStyle.PS_NULL)
        wmf.AddSelectObject(0)
        wmf.AddCreateBrushIndirect(BackColor)
        wmf.AddSelectObject(1)
        wmf.AddRectangle(New Rectangle(Point.Empty, size))
        wmf.AddCreateBrushIndirect(ForeColor)
        wmf.AddSelectObject(2)
        For Each bar As Rectangle In bars
            wmf.AddRectangle(bar)
        Next
        wmf.AddCreateFontIndirect(Font.Name, Font.Height)
        wmf.AddSelectObject(3)
        wmf.AddTextColor(ForeColor)
        wmf.AddText(data, text)
        Using stream As New MemoryStream()
            wmf.Save(stream)
            Return stream.ToArray()
        End Using
    End Function

    Public Function GetMetaFile() As Metafile
        Return New Metafile(New MemoryStream(WmfBytes()))
    End Function

    Public Sub SaveMetafile(fileName As String)
        File.WriteAllBytes(fileName, WmfBytes())
    End Sub

End Class
