Imports System.Data
Imports System.Drawing
Imports PeldaLin

''' <summary>
''' The vehicle a title loan is secured on. Rows of the Vehicle table.
''' </summary>
<Serializable()> Public Class Vehicle
    ''' <summary>
    ''' The helper every query of this class runs through; Load hands the same one to each Vehicle
    ''' it builds, so loaded vehicles read and write through the same database.
    ''' </summary>
    Private data As PeldaLinHelper

    ''' <summary>
    ''' Empty until Load or AddNew sets it, and not among Columns: Update and Delete pass it as the
    ''' key of the row they touch.
    ''' </summary>
    Private strUID As String = ""
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    Public Property VIN As String = ""
    Public Property Year As String = ""
    Public Property Make As String = ""
    Public Property Model As String = ""
    Public Property Body As String = ""
    Public Property InteriorColor As String = ""
    Public Property ExteriorColor As String = ""
    Public Property Mileage As String = ""
    Public Property Features As String = ""
    Public Property TagNumber As String = ""
    Public Property Notes As String = ""
    Public Property TitleImageS1Path As String = ""
    Public Property TitleImageS2Path As String = ""
    ''' <summary>
    ''' The title images are held as bytes from the start, empty rather than Nothing, and Values
    ''' writes these bytes, not Image objects.
    ''' </summary>
    Private binTitleS1() As Byte = New Byte() {}
    Private binTitleS2() As Byte = New Byte() {}
    Public Property TitleImageS1() As Image
        Get
            Return ToImage(binTitleS1)
        End Get
        Set(ByVal Value As Image)
            ' Nothing is ignored, so the stored bytes stay and an image can't be cleared through
            ' this property.
            If Not IsNothing(Value) Then binTitleS1 = ImageBytes(Value)
        End Set
    End Property
    Public Property TitleImageS2() As Image
        Get
            Return ToImage(binTitleS2)
        End Get
        Set(ByVal Value As Image)
            If Not IsNothing(Value) Then binTitleS2 = ImageBytes(Value)
        End Set
    End Property

    ''' <summary>
    ''' Paired by position with Values: Columns(i) names the column that gets Values()(i), so both
    ''' lists must keep the same 15 entries in the same order.
    ''' </summary>
    Private Shared ReadOnly Columns() As String = {"VIN", "Year", "Make", "Model", "Body", "InteriorColor", "ExteriorColor", "Mileage", "Features", "TagNumber", "Notes", "TitleImageS1Path", "TitleImageS2Path", "TitleImageS1", "TitleImageS2"}
    Private Function Values() As Object()
        Return New Object() {VIN, Year, Make, Model, Body, InteriorColor, ExteriorColor, Mileage, Features, TagNumber, Notes, TitleImageS1Path, TitleImageS2Path, binTitleS1, binTitleS2}
    End Function

    ''' <summary>
    ''' Builds a new Vehicle from the row and leaves this one unchanged, which is why GetVehicle and
    ''' Find return their results rather than filling Me.
    ''' </summary>
    Private Function Load(ByVal row As DataRow) As Vehicle
        Dim v As New Vehicle(data)
        v.strUID = Text(row, "UID")
        v.VIN = Text(row, "VIN")
        v.Year = Text(row, "Year")
        v.Make = Text(row, "Make")
        v.Model = Text(row, "Model")
        v.Body = Text(row, "Body")
        v.InteriorColor = Text(row, "InteriorColor")
        v.ExteriorColor = Text(row, "ExteriorColor")
        v.Mileage = Text(row, "Mileage")
        v.Features = Text(row, "Features")
        v.TagNumber = Text(row, "TagNumber")
        v.Notes = Text(row, "Notes")
        v.TitleImageS1Path = Text(row, "TitleImageS1Path")
        v.TitleImageS2Path = Text(row, "TitleImageS2Path")
        v.binTitleS1 = Bytes(row, "TitleImageS1")
        v.binTitleS2 = Bytes(row, "TitleImageS2")
        Return v
    End Function

    Public Function GetVehicle(ByVal UID As String) As Vehicle
        ' Only the first matching row is used, and no row at all throws rather than returning
        ' Nothing.
        Dim found As DataRowCollection = Rows(data, "SELECT * FROM Vehicle WHERE UID = @p0", New Object() {UID})
        If found.Count = 0 Then Throw New ApplicationException("Vehicle does not exist!")
        Return Load(found(0))
    End Function

    Public Function Find(ByVal MaxRecords As Integer) As Vehicle()
        ' This object's own field values are the search criteria, but only six of them are passed,
        ' together with the filter Active = 1 and MaxRecords.
        Dim found As DataRowCollection = FindRows(data, "Vehicle", _
            New String() {"VIN", "Year", "Make", "Model", "Body", "ExteriorColor"}, _
            New String() {VIN, Year, Make, Model, Body, ExteriorColor}, "Active = 1", "VIN", MaxRecords)
        ' With no rows the upper bound is -1, which gives an empty array rather than Nothing.
        Dim result(found.Count - 1) As Vehicle
        For i As Integer = 0 To found.Count - 1
            result(i) = Load(found(i))
        Next
        Return result
    End Function

    Public Sub AddNew()
        ' The UID InsertRow returns becomes this object's key, after which Update and Delete act
        ' on that row.
        strUID = InsertRow(data, "Vehicle", "UID", Columns, Values())
    End Sub

    Public Sub Update()
        UpdateRow(data, "Vehicle", "UID", strUID, Columns, Values())
    End Sub

    Public Sub Delete(ByVal MakePermanent As Boolean)
        DeleteRow(data, "Vehicle", "UID", strUID, MakePermanent)
    End Sub

    Public Sub New(ByVal DataObject As PeldaLinHelper)
        data = DataObject
    End Sub
End Class
