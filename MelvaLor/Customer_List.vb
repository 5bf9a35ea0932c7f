' Binds the embedded Customer List layout to a typed ReportClass and pairs it with a cacheable
' wrapper component. Customer_List names its .rpt resource and exposes eleven bands, including
' three nested group headers and footers, plus four parameters, all looked up by position, so
' every accessor depends on the layout keeping its current order. CachedCustomer_List is the
' ICachedReport side: a report source calls CreateReport for a new report and reads fixed caching
' answers. No setter in either class stores its value.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Public Class Customer_List
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Kept in step with the file name part of FullResourceName; both strings must name the
            ' same embedded .rpt.
            Return "Customer List.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Fixed at true; the empty setter drops any value assigned.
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
            Return "MelvaLor.Customer List.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    
    End Property


    ''' <summary>
    ''' Sections come from ReportDefinition.Sections by zero-based index, 0 through 10. The two
    ''' leading sections are 0 and 1, then three group headers at 2, 3 and 4, then Section3 at 5,
    ''' then the footers. Adding a group or band in the .rpt shifts every later index, so these
    ''' properties must be renumbered together.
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

    ''' <summary>
    ''' Group headers run outer to inner: GroupHeaderSection1 at 2 is the outermost group and
    ''' GroupHeaderSection3 at 4 the innermost, directly before Section3 at 5.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(2)
        End Get
    
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(3)
        End Get
    
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(4)
        End Get
    
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(5)
        End Get
    
    End Property

    ''' <summary>
    ''' Footers run in the opposite order to the headers: GroupFooterSection3 at 6 closes the
    ''' innermost group first, then 2 at 7, then the outermost 1 at 8. For example, a fourth group
    ''' would need both its header and footer inserted around index 5, pushing Section4 and Section5
    ''' from 9 and 10 to 11 and 12.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(6)
        End Get
    
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(7)
        End Get
    
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(8)
        End Get
    
    End Property

    ''' <summary>
    ''' Indexes 9 and 10 are the last two bands, after all group footers.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(9)
        End Get
    
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(10)
        End Get
    
    End Property

    
    ''' <summary>
    ''' EndDate is parameter 0 and StartDate 1, as in the Customer Check Report but reversed from
    ''' the Currency Transaction Report, so parameter indexes cannot be shared across these reports.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property Parameter_EndDate() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_StartDate() As CrystalDecisions.Shared.IParameterField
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
''' The toolbox icon comes from the report.bmp resource beside the ExportOptions type.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCustomer_List
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    <Browsable(False)> _
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always cacheable; the setter cannot turn caching off, only an overriding subclass
            ' can.
            Return true' Return the initial cache-ability value
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    <Browsable(False)> _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Fixed at false regardless of assignments.
            Return false
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    <Browsable(False)> _
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Uses the library's default timeout constant for this report.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Builds a new Customer_List on each call and gives it this component's Site, which is Nothing
    ''' when the component is not sited.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As Customer_List = New Customer_List
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Always Nothing; the request is not inspected, so no request-specific part is added to
        ' the cache key.
        Dim key As string = nothing
        Return key
    End Function

End Class
