Imports System.Drawing
Imports VintaSoft.Twain

Public Class TelvoMexHelper

    Private strScanner As String

    Public Property Scanner() As String
        Get
            Return strScanner
        End Get
        Set(ByVal value As String)
            strScanner = value
        End Set
    End Property

    ''' <summary>
    ''' Returns Me so calls can be chained, or Nothing when no source is selected, leaving Scanner
    ''' unchanged.
    ''' </summary>
    Public Function SelectSource() As TelvoMexHelper
        Dim twain As New VSTwain

        ' Each method creates and registers its own VSTwain before StartDevice; no instance is
        ' shared.
        twain.Register( _
            "Jane Doe", _
            "licensing@company.example", _
        "YOUR-VINTASOFT-REGISTRATION-KEY")

        twain.StartDevice()

        If (twain.SelectSource) Then
            strScanner = twain.GetSourceProductName(twain.sourceIndex)
            twain.StopDevice()
            Return Me
        End If

        twain.StopDevice()
        Return Nothing
    End Function

    'Scan Image Method 
    'Parameter ShowUI:Display Driver Dialog(GUI)
    'Parameter DPI:Dots Per Inch for scanning , 300 is recommended for better result
    'Parameter PixelType:Use 0 for Black and White, 1=gray 2 Color
    'Returns the scanned Image
    ' This is the same as the method below, but defaults to using
    ' the current Scanner definition in the class variables

    Function ScanImage(ByVal ShowUI As Boolean, ByVal DPI As Integer, ByVal PixelType As Integer) As Image
        ' Uses the stored Scanner name; set it to "None" to force the selection dialog.
        Return ScanImage(strScanner, ShowUI, DPI, PixelType)
    End Function

    ' This scan requires the name of the scanner and returns
    ' an Image item.

    Function ScanImage(
        ByVal sScanner As String, _
        ByVal ShowUI As Boolean, _
        ByVal DPI As Integer, _
        ByVal PixelType As Integer) As Image

        Dim twain As New VSTwain

        Try

            Dim iSource As Integer

            twain.Register( _
                "Jane Doe", _
                "licensing@company.example", _
            "YOUR-VINTASOFT-REGISTRATION-KEY")

            twain.StartDevice()

            If Not IsNothing(twain) Then

                ' Passing "None" shows the driver's source selection dialog instead of matching by
                ' name; Nothing is returned if that dialog returns False.
                If sScanner = "None" Or twain.sourcesCount <= 0 Then

                    ' No Scanner is Selected

                    If twain.SelectSource = False Then
                        Return Nothing
                    End If

                Else

                    ' if the scanner is defined, attempt to get it's source ID and then
                    ' use this value to open data source

                    For iSource = 0 To twain.sourcesCount - 1

                        ' Sources are matched by product name, the same value SelectSource stores
                        ' in Scanner; the first match wins, and sourceIndex is not set here if
                        ' nothing matches.
                        If twain.GetSourceProductName(iSource).ToString = sScanner Then
                            twain.sourceIndex = iSource
                            Exit For
                        End If

                    Next iSource

                    If iSource = twain.sourcesCount Then
                        If twain.SelectSource = False Then
                            Return Nothing
                        End If
                    End If

                End If


                If IsNothing(twain) Then Return Nothing

                twain.OpenDataSource()

                twain.showUI = ShowUI
                twain.resolution = DPI
                twain.pixelType = PixelType
                twain.disableAfterAcquire = False

                If twain.AcquireModal Then

                    ' A successful acquire is still rejected when errorCode is nonzero; the device
                    ' is stopped before throwing.
                    If Not twain.errorCode = 0 Then
                        twain.StopDevice()
                        Throw New ApplicationException("An Error Occured")
                    End If

                    ' clean up item
                    twain.DespeckleImage(0, 8, 25, 30, 400)
                    ' Despeckling and border detection are applied to image 0, so GetImage(0)
                    ' returns the processed page.
                    twain.DetectImageBorder(0, 1, 5, 5)

                    Return twain.GetImage(0)

                Else

                    ' A failed acquire with errorCode 0 returns Nothing rather than throwing.
                    If Not twain.errorCode = 0 Then
                        twain.StopDevice()
                        Throw New ApplicationException("An Error Occured")
                    End If

                    twain.StopDevice()
                    Return Nothing
                End If

            Else

                ' There is no scanner
                ' Return nothing
                If Not twain.errorCode = 0 Then
                    twain.StopDevice()
                    Throw New ApplicationException("An Error Occured")
                End If

                Return Nothing

            End If

        Catch ex As Exception
            Throw ex
        Finally
            twain.StopDevice()
        End Try

    End Function

    Function GetAvailableDevices() As String()
        Dim iDevice As Int16
        Dim arrNames As String() = New String() {}

        Dim twain As New VSTwain

        twain.Register( _
                "Jane Doe", _
                "licensing@company.example", _
            "YOUR-VINTASOFT-REGISTRATION-KEY")

        twain.StartDevice()

        ' The array grows by one slot per source, so it stays empty when no sources are found.
        For iDevice = 0 To twain.sourcesCount - 1

            ReDim Preserve arrNames(iDevice)

            arrNames(iDevice) = twain.GetSourceProductName(iDevice).ToString

        Next iDevice

        twain.StopDevice()

        Return arrNames

    End Function


End Class
