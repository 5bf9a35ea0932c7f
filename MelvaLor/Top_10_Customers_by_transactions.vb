' Binds the embedded Crystal Reports layout for the top ten customers by transaction count to a
' typed class, and supplies a caching component that creates instances of it.
' Top_10_Customers_by_transactions derives from ReportClass, fixes its resource names, and exposes
' seven sections and four parameters by position in the loaded definition.
' CachedTop_10_Customers_by_transactions implements ICachedReport with constant settings, and its
' CreateReport returns a new report tied to the component's Site.
Option Strict On
Option Explicit On


Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports System
Imports System.ComponentModel

''' <summary>
''' Every section and parameter getter below relies on the positions inside the embedded .rpt; if
''' the layout's sections or parameters are reordered, the indices here must be changed to match or
''' the wrong object comes back.
''' </summary>
Public Class Top_10_Customers_by_transactions
    Inherits ReportClass

    ''' <summary>
    ''' Assignments are ignored, keeping the name fixed; it must match the embedded file name used
    ''' in FullResourceName.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Top 10 Customers (by transactions).rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' ResourceName prefixed with the MelvaLor namespace; a change to either the namespace
            ' or the file name needs this string updated too.
            Return "MelvaLor.Top 10 Customers (by transactions).rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid and from designer serialization, since each value is looked up
    ''' live from the report definition.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property ReportHeaderSection1() As Section
        Get
            Return ReportDefinition.Sections(0)
        End Get
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property PageHeaderSection1() As Section
        Get
            Return ReportDefinition.Sections(1)
        End Get
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property GroupHeaderSection1() As Section
        Get
            Return ReportDefinition.Sections(2)
        End Get
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property DetailSection1() As Section
        Get
            Return ReportDefinition.Sections(3)
        End Get
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property GroupFooterSection1() As Section
        Get
            Return ReportDefinition.Sections(4)
        End Get
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property ReportFooterSection1() As Section
        Get
            Return ReportDefinition.Sections(5)
        End Get
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property PageFooterSection1() As Section
        Get
            Return ReportDefinition.Sections(6)
        End Get
    End Property

    ''' <summary>
    ''' Parameter positions here are 0 StartDate, 1 EndDate, 2 Store, 3 Teller, the same order as
    ''' the check-amount report.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property Parameter_StartDate() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(0)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property Parameter_EndDate() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(1)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property Parameter_Store() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(2)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property Parameter_Teller() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(3)
        End Get
    End Property

End Class

<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedTop_10_Customers_by_transactions
    Inherits Component
    Implements ICachedReport

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Fixed at True; the empty setter means hosts cannot turn caching off here.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Fixed at False, so database logon details are not shared between cached report instances.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Timeout is the library default and the setter discards any other value.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' A fresh report is built for each call, and copying Site puts it in this component's
    ''' container.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim oRpt As Top_10_Customers_by_transactions = New Top_10_Customers_by_transactions
        oRpt.Site = Me.Site
        Return oRpt
    End Function

    ''' <summary>
    ''' Ignores the request and returns Nothing, so no request-specific key is supplied.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
