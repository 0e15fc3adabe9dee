'''<summary>
'''The report class.
'''</summary>
Public Class CRRepOrderDetail
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

  ''' <summary>
  ''' Returns the short .rpt name for this report to the base class. Any assigned value is thrown
  ''' away, so callers cannot redirect it at run time.
  ''' </summary>
  Public Overrides Property ResourceName() As String
    Get
      Return "CRRepOrderDetail.rpt"
    End Get
    Set(ByVal value As String)
      ' Do nothing
    End Set
  End Property

   ''' <summary>
   ''' Always reads True, because the empty setter leaves nothing for the getter to change.
   ''' </summary>
   Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

   ''' <summary>
   ''' Holds the same file name as ResourceName behind a qualifier. The two constants must be edited
   ''' together if the layout file changes name.
   ''' </summary>
   Public Overrides Property FullResourceName() As String
        Get
            Return "SyviLor.CRRepOrderDetail.rpt"
        End Get
        Set(ByVal value As String)
            'do nothing
        End Set
    End Property

  ''' <summary>
  ''' Hidden from property grids and from designer serialization, like every section and parameter
  ''' accessor in this class.
  ''' </summary>
  <Global.System.ComponentModel.BrowsableAttribute(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Each section is fetched by its index in ReportDefinition.Sections, with Section1 at 0. The
      ' names do not matter to the lookup, so editing the layout's section order changes the
      ' results.
      Return Me.ReportDefinition.Sections(0)
    End Get
  End Property

  <Global.System.ComponentModel.BrowsableAttribute(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(1)
    End Get
  End Property

  <Global.System.ComponentModel.BrowsableAttribute(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Unlike the other two reports, index 2 here is a group header rather than a page header.
      ' Code that treats sections by index the same way across these reports picks different kinds
      ' of section.
      Return Me.ReportDefinition.Sections(2)
    End Get
  End Property

  <Global.System.ComponentModel.BrowsableAttribute(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(3)
    End Get
  End Property

  <Global.System.ComponentModel.BrowsableAttribute(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' The detail section sits at index 4, between the group header at 2 and the group footer at
      ' 5. Section3 at index 3 also falls inside that range.
      Return Me.ReportDefinition.Sections(4)
    End Get
  End Property

  <Global.System.ComponentModel.BrowsableAttribute(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' The group footer at index 5 closes the group opened at index 2. Removing the grouping from
      ' the layout would shift Section4 and Section5 down and leave index 7 out of range.
      Return Me.ReportDefinition.Sections(5)
    End Get
  End Property

  <Global.System.ComponentModel.BrowsableAttribute(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(6)
    End Get
  End Property

  <Global.System.ComponentModel.BrowsableAttribute(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(7)
    End Get
  End Property


  ''' <summary>
  ''' Five parameters are read by position: RepTitle 0, Periode 1, CustType 2, CustCategory 3,
  ''' VKeyword 4. The order differs from the other two reports, where Periode is at index 3.
  ''' </summary>
  <Global.System.ComponentModel.BrowsableAttribute(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Parameter_RepTitle() As CrystalDecisions.Shared.IParameterField
    Get
            Return Me.DataDefinition.ParameterFields(0)
    End Get
  End Property

  <Global.System.ComponentModel.BrowsableAttribute(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Periode() As CrystalDecisions.Shared.IParameterField
    Get
            ' Periode comes second here. Code written against the other reports, which use index 3
            ' for it, would receive CustCategory from this class instead.
            Return Me.DataDefinition.ParameterFields(1)
    End Get
  End Property

  <Global.System.ComponentModel.BrowsableAttribute(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_CustType() As CrystalDecisions.Shared.IParameterField
    Get
      ' CustType must stay third in the layout's parameter list for this accessor to return it.
      Return Me.DataDefinition.ParameterFields(2)
    End Get
  End Property

  <Global.System.ComponentModel.BrowsableAttribute(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_CustCategory() As CrystalDecisions.Shared.IParameterField
    Get
            Return Me.DataDefinition.ParameterFields(3)
    End Get
  End Property

  <Global.System.ComponentModel.BrowsableAttribute(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_VKeyword() As CrystalDecisions.Shared.IParameterField
    Get
            ' VKeyword at index 4 is the highest parameter index used, so the report must define
            ' at least five parameters, in this order.
            Return Me.DataDefinition.ParameterFields(4)
    End Get
  End Property


End Class
