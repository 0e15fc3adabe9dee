'''<summary>
'''The report class.
'''</summary>
Public Class CRRepCustomer
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

   ''' <summary>
   ''' Returns the layout file name that the base class uses for this report. Assignments are
   ''' dropped, so the name can only change by editing this constant.
   ''' </summary>
   Public Overrides Property ResourceName() As String
        Get
            Return "CRRepCustomer.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

   ''' <summary>
   ''' Fixed at True. Writes are accepted but have no effect, since the setter stores nothing.
   ''' </summary>
   Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

   ''' <summary>
   ''' Uses the same file name as ResourceName with a qualifier added. Keep the two in step whenever
   ''' the .rpt file is renamed.
   ''' </summary>
   Public Overrides Property FullResourceName() As String
        Get
            Return "SyviLor.CRRepCustomer.rpt"
        End Get
        Set(ByVal value As String)
            'do nothing
        End Set
    End Property

  ''' <summary>
  ''' The attributes hide these accessors from the designer's property grid and from
  ''' designer-generated code.
  ''' </summary>
  <Global.System.ComponentModel.BrowsableAttribute(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Looks sections up by index only, starting at 0 for Section1. Changing the section order in
      ' the layout changes what every accessor below returns, without any error.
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
  Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Index 2 matches CRRepBPSummary's PageHeaderSection1 position. Each report reads its own
      ' layout, though, so the match holds only while both .rpt files keep that order.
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
  Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' DetailSection2 is index 4 and DetailSection1 is index 5. The numbers in the names run
      ' opposite to the order of the sections.
      Return Me.ReportDefinition.Sections(4)
    End Get
  End Property

  <Global.System.ComponentModel.BrowsableAttribute(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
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
      ' Index 7 is the highest one used, so the layout must contain at least eight sections for
      ' every accessor here to resolve.
      Return Me.ReportDefinition.Sections(7)
    End Get
  End Property


  ''' <summary>
  ''' Parameter order is fixed by position in ParameterFields: RepTitle 0, Kategori 1, keyword 2,
  ''' Periode 3. This is the same order CRRepBPSummary uses.
  ''' </summary>
  <Global.System.ComponentModel.BrowsableAttribute(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Parameter_RepTitle() As CrystalDecisions.Shared.IParameterField
    Get
            Return Me.DataDefinition.ParameterFields(0)
    End Get
  End Property

  <Global.System.ComponentModel.BrowsableAttribute(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Parameter_Kategori() As CrystalDecisions.Shared.IParameterField
    Get
            ' Kategori is expected second in the parameter list. Moving it in the layout makes
            ' this property hand back a different parameter under the same name.
            Return Me.DataDefinition.ParameterFields(1)
    End Get
  End Property

  <Global.System.ComponentModel.BrowsableAttribute(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Parameter_keyword() As CrystalDecisions.Shared.IParameterField
    Get
            Return Me.DataDefinition.ParameterFields(2)
    End Get
  End Property

  <Global.System.ComponentModel.BrowsableAttribute(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Parameter_Periode() As CrystalDecisions.Shared.IParameterField
    Get
            ' Periode is the last of the four parameters. Any parameter added ahead of it in the
            ' .rpt shifts it from index 3.
            Return Me.DataDefinition.ParameterFields(3)
    End Get
  End Property


End Class
