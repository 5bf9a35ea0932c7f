' Binds the embedded Customer Check Report layout to a typed ReportClass and pairs it with a
' cacheable wrapper component. Customer_Check_Report names its .rpt resource and reaches five
' bands and four parameters by position only, so the accessors stay correct just as long as the
' layout keeps its current order. CachedCustomer_Check_Report builds the report in CreateReport
' and answers the cache questions with constants; every setter in both classes ignores its value.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Public Class Customer_Check_Report
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Must stay in step with the file name part of FullResourceName below; both strings
            ' name the same embedded .rpt.
            Return "Customer Check Report.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Fixed at true; assignments are dropped by the empty setter.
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
            Return "MelvaLor.Customer Check Report.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    
    End Property


    ''' <summary>
    ''' Sections are read by zero-based index: report header 0, page header 1, detail 2, report
    ''' footer 3, page footer 4. Note the report footer comes before the page footer in this
    ''' collection, so the names and not the usual page order decide which index to use. Reordering
    ''' bands in the .rpt breaks this mapping.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(0)
        End Get
    
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(1)
        End Get
    
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(2)
        End Get
    
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(3)
        End Get
    
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(4)
        End Get
    
    End Property


    ''' <summary>
    ''' EndDate is parameter 0 and StartDate is 1, the reverse of the Currency Transaction Report,
    ''' so setting parameters by index needs the order for this specific report.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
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
Public Class CachedCustomer_Check_Report
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    <Browsable(False)> _
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always cacheable; the setter cannot change this, only an override can.
            Return true' Return the initial cache-ability value
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    <Browsable(False)> _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Fixed at false regardless of any value assigned.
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
    ''' Returns a fresh Customer_Check_Report on every call and hands it this component's Site,
    ''' which is Nothing when the component is unsited.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As Customer_Check_Report = New Customer_Check_Report
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Always Nothing; the request argument is ignored, so no custom key is supplied.
        Dim key As string = nothing
        Return key
    End Function

End Class
