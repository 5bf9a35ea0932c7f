' Binds the embedded Crystal Reports layout for a transaction status summary to a typed class, and
' supplies a caching component that creates instances of it. Transaction_Status_Summary derives
' from ReportClass, fixes its resource names, and exposes seven sections and four parameters by
' position in the loaded definition. CachedTransaction_Status_Summary implements ICachedReport
' with settings that cannot be changed, and CreateReport returns a new report sharing the
' component's Site.
Option Strict On
Option Explicit On


Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

''' <summary>
''' Section and parameter getters below read the loaded definition by index, so they depend on the
''' order stored in the embedded .rpt file.
''' </summary>
Public Class Transaction_Status_Summary
    Inherits ReportClass

    ''' <summary>
    ''' Assignments are discarded; the name must match the embedded file and the suffix of
    ''' FullResourceName.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Transaction Status Summary.rpt"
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
            ' ResourceName prefixed with the MelvaLor namespace; both strings change together.
            Return "MelvaLor.Transaction Status Summary.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid and from designer serialization because the value is read live
    ''' from the definition.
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
    ''' Parameter order here is the reverse of the two top-ten reports: 0 Teller, 1 Store, 2
    ''' EndDate, 3 StartDate. Code that sets parameters by index cannot reuse the top-ten indices
    ''' for this report, though going through these named accessors avoids the difference.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property Parameter_Teller() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(0)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property Parameter_Store() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(1)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property Parameter_EndDate() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(2)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property Parameter_StartDate() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(3)
        End Get
    End Property

End Class

''' <summary>
''' Uses report.bmp from the assembly holding ExportOptions as the toolbox icon.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedTransaction_Status_Summary
    Inherits Component
    Implements ICachedReport

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Fixed at True; the setter ignores its value.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Fixed at False, so database logon details are not shared across cached reports.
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
            ' Library default timeout; assignments are dropped.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Returns a new report on every call, with Site copied so it belongs to the same container as
    ''' this component.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim oRpt As Transaction_Status_Summary = New Transaction_Status_Summary
        oRpt.Site = Me.Site
        Return oRpt
    End Function

    ''' <summary>
    ''' The request argument is unused and Nothing is returned, so every request gets the same
    ''' absent custom key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
