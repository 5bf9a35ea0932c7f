' Binds the embedded Currency Transaction Report layout to a typed ReportClass and wraps it in a
' cacheable component. Currency_Transaction_Report names its .rpt resource, then reaches seven
' sections and four parameters purely by position in ReportDefinition.Sections and
' DataDefinition.ParameterFields, so each accessor is only right while the layout keeps that
' order. CachedCurrency_Transaction_Report is the ICachedReport side: a report source calls
' CreateReport to build the report and reads its fixed caching answers. No property setter in
' either class stores anything, so reads always return the hard-coded values.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Public Class Currency_Transaction_Report
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Bare file name of the embedded layout; FullResourceName below is this same name with
            ' the MelvaLor prefix, so renaming the .rpt means changing both strings.
            Return "Currency Transaction Report.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Fixed at true; any value assigned is discarded by the empty setter.
            Return true
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    
    End Property

    ''' <summary>
    ''' Namespace-qualified name of the .rpt. It has to change along with the MelvaLor namespace or
    ''' the file name.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "MelvaLor.Currency Transaction Report.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    
    End Property


    ''' <summary>
    ''' Section accessors return ReportDefinition.Sections by zero-based index, 0 through 6 here;
    ''' adding, removing or reordering bands in the .rpt shifts the indexes and these names would
    ''' then reach the wrong band. Browsable(False) and Hidden keep them out of the property grid
    ''' and out of designer-generated code.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(0)
        End Get
    
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(1)
        End Get
    
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 2 and index 4 are the header and footer of the single group, placed around
            ' Section3 at index 3.
            Return ReportDefinition.Sections(2)
        End Get
    
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(3)
        End Get
    
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(4)
        End Get
    
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(5)
        End Get
    
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(6)
        End Get
    
    End Property


    ''' <summary>
    ''' Parameters are also read by position: StartDate is 0 and EndDate is 1 here, the reverse of
    ''' the other two reports in this project, so code that sets values by index cannot assume one
    ''' order for every report.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_StartDate() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_EndDate() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Store() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Teller() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

End Class

''' <summary>
''' The toolbox icon comes from the report.bmp resource located beside the ExportOptions type.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCurrency_Transaction_Report
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    <Browsable(False)> _
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always reports itself cacheable; the setter cannot switch caching off, so only an
            ' overriding subclass can change this.
            Return true' Return the initial cache-ability value
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    <Browsable(False)> _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Fixed at false, and the setter ignores assignments.
            Return false
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    <Browsable(False)> _
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Uses the library's default timeout constant rather than a value specific to this
            ' report.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Each call builds a new report object; copying Site gives it this component's container and
    ''' design-time site, which is Nothing when the component is not sited.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As Currency_Transaction_Report = New Currency_Transaction_Report
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Always Nothing: the request is never read, so no request-specific part is contributed to
        ' the cache key.
        Dim key As string = nothing
        Return key
    End Function

End Class
