' Holds the data for one report: names and descriptive texts, flags, a reporting period, a
' template, two string lists and a DataSet. SetStartDate derives the end date and IsCurrent from a
' month count in the settings store, while Months and SetMonths keep a separate value that
' SetStartDate does not read. FormatEntries and FormatDetails render tab-separated list items with
' StringTable format strings, and Dispose releases only the DataSet.
Imports System.Text

Public NotInheritable Class ReportBuilder
  Implements IDisposable

#Region "Field"

  Private m_strName As String
  Private m_strDescription As String
  Private m_dtStartDate As DateTime
  Private m_dtEndDate As DateTime
  Private m_blnIsCurrent As Boolean
  Private m_strNotes As String
  Private m_strLabel As String
  Private m_strRegion As String
  Private m_strCategory As String
  Private m_strCode As String
  Private m_blnIsEnabled As Boolean
  Private m_strSummary As String
  Private m_blnHasDetail As Boolean
  Private m_strDetail As String
  Private m_strRemark As String
  Private m_blnIsPrinted As Boolean
  Private m_strTemplate As String
  Private m_lstEntries As Generic.List(Of String)
  Private m_lstDetails As Generic.List(Of String)
  Private m_bytMonths As Byte
  Private m_strQuery As String
  Private m_dsData As DataSet
  Private m_sbText As StringBuilder

#End Region

#Region "Costructor"

  ''' <summary>
  ''' Both lists start empty, so HasEntries is False and the format methods return empty strings
  ''' until items are added; the template starts as a StringTable string and can be replaced with
  ''' SetTemplate.
  ''' </summary>
  Public Sub New()
    'Inizializzazioni
    Me.m_blnIsCurrent = True
    Me.m_lstEntries = New Generic.List(Of String)
    Me.m_lstDetails = New Generic.List(Of String)
    Me.m_dsData = Nothing
    Me.SetTemplate(StringTable.Lookup(-558954386))
  End Sub

#End Region

#Region "Dispose"

  Private disposed As Boolean = False

  ''' <summary>
  ''' Its body runs once, since disposed is set on every call; only the DataSet is disposed, and the
  ''' lists and other fields keep their values.
  ''' </summary>
  Protected Sub ReleaseResources(ByVal disposing As Boolean)
    If Not Me.disposed Then
      If disposing Then
        If (Me.m_dsData IsNot Nothing) Then
          Me.m_dsData.Dispose()
        End If
        Me.m_dsData = Nothing
      End If
    End If
    Me.disposed = True
  End Sub

  Public Sub Dispose() Implements System.IDisposable.Dispose
    ReleaseResources(True)
  End Sub

#End Region

#Region "Function"

#Region "Property"

  Public Function Name() As String
    Return Me.m_strName
  End Function

  Public Sub SetName(ByVal value As String)
    Me.m_strName = value
  End Sub

  Public Function Description() As String
    Return Me.m_strDescription
  End Function

  Public Sub SetDescription(ByVal value As String)
    Me.m_strDescription = value
  End Sub

  Public Function StartDate() As DateTime
    Return Me.m_dtStartDate
  End Function

  ''' <summary>
  ''' The end is start plus the months from the settings store (4 when that value does not parse as
  ''' a Byte), clamped to yesterday when it would reach today. For example, with 4 months a start
  ''' two months ago gives a future sum, so the end is yesterday and IsCurrent is True; a start a
  ''' year ago ends eight months ago with IsCurrent False.
  ''' </summary>
  Public Sub SetStartDate(ByVal value As DateTime)
    Dim bytMonths As Byte
    If Not Byte.TryParse(SystemHelper.SettingsStore(StringTable.Lookup(-558897505)), bytMonths) Then
      bytMonths = 4
    End If
    Me.m_dtStartDate = value
    Me.m_dtEndDate = If(DateTime.Compare(Me.m_dtStartDate.AddMonths(bytMonths), DateTime.Today) >= 0, DateTime.Today.AddDays(-1), Me.m_dtStartDate.AddMonths(bytMonths))
    Me.m_blnIsCurrent = DateTime.Compare(Me.m_dtEndDate, DateTime.Today.AddDays(-1)) >= 0
  End Sub

  Public Function EndDate() As DateTime
    Return Me.m_dtEndDate
  End Function

  ''' <summary>
  ''' Only the end changes; IsCurrent still reflects the last SetStartDate, or True from the
  ''' constructor.
  ''' </summary>
  Public Sub SetEndDate(ByVal value As DateTime)
    Me.m_dtEndDate = value
  End Sub

  Public Function IsCurrent() As Boolean
    Return Me.m_blnIsCurrent
  End Function

  Public Function Notes() As String
    Return Me.m_strNotes
  End Function

  Public Sub SetNotes(ByVal value As String)
    Me.m_strNotes = value
  End Sub

  Public Function Label() As String
    Return Me.m_strLabel
  End Function

  Public Sub SetLabel(ByVal value As String)
    Me.m_strLabel = value
  End Sub

  Public Function Region() As String
    Return Me.m_strRegion
  End Function

  Public Sub SetRegion(ByVal value As String)
    Me.m_strRegion = value
  End Sub

  Public Function Category() As String
    Return Me.m_strCategory
  End Function

  Public Sub SetCategory(ByVal value As String)
    Me.m_strCategory = value
  End Sub

  Public Function Code() As String
    Return Me.m_strCode
  End Function

  Public Sub SetCode(ByVal value As String)
    Me.m_strCode = value
  End Sub

  Public Function IsEnabled() As Boolean
    Return Me.m_blnIsEnabled
  End Function

  Public Sub SetEnabled(ByVal value As Boolean)
    Me.m_blnIsEnabled = value
  End Sub

  Public Function Summary() As String
    Return Me.m_strSummary
  End Function

  Public Sub SetSummary(ByVal value As String)
    Me.m_strSummary = value
  End Sub

  Public Function HasDetail() As Boolean
    Return Me.m_blnHasDetail
  End Function

  Public Sub SetHasDetail(ByVal value As Boolean)
    Me.m_blnHasDetail = value
  End Sub

  Public Function Detail() As String
    Return Me.m_strDetail
  End Function

  Public Sub SetDetail(ByVal value As String)
    Me.m_strDetail = value
  End Sub

  Public Function Remark() As String
    Return Me.m_strRemark
  End Function

  Public Sub SetRemark(ByVal value As String)
    Me.m_strRemark = value
  End Sub

  Public Function IsPrinted() As Boolean
    Return Me.m_blnIsPrinted
  End Function

  Public Sub SetIsPrinted(ByVal value As Boolean)
    Me.m_blnIsPrinted = value
  End Sub

  Public Function Template() As String
    Return Me.m_strTemplate
  End Function

  Public Sub SetTemplate(ByVal value As String)
    Me.m_strTemplate = value
  End Sub

  ''' <summary>
  ''' False only when the list is Nothing or empty; this class never sets it to Nothing.
  ''' </summary>
  Public Function HasEntries() As Boolean
    Return Me.m_lstEntries IsNot Nothing AndAlso Me.m_lstEntries.Count > 0
  End Function

#End Region

  ''' <summary>
  ''' Skips entries with fewer than three tab-separated fields and ignores any beyond the third;
  ''' each kept entry gets one block with a StringTable string and a 25-dash rule.
  ''' </summary>
  Public Function FormatEntries() As String
    Dim sb As New StringBuilder()
    If Me.m_lstEntries IsNot Nothing Then
      For Each entry As String In Me.m_lstEntries
        Dim parts() As String = entry.Split(ControlChars.Tab)
        If parts.Length >= 3 Then
          sb.AppendFormat(StringTable.Lookup(-558897472), StringTable.Lookup(-558897617), String.Empty.PadLeft(25, "-"c), parts(0), parts(1), parts(2))
        End If
      Next
    End If
    Return sb.ToString()
  End Function

  ''' <summary>
  ''' Uses the first two tab-separated fields of each detail item with a separate format from
  ''' FormatEntries and builds the result by string concatenation.
  ''' </summary>
  Public Function FormatDetails() As String
    Dim result As String = String.Empty
    If Me.m_lstDetails IsNot Nothing Then
      For Each entry As String In Me.m_lstDetails
        Dim parts() As String = entry.Split(ControlChars.Tab)
        result &= String.Format(StringTable.Lookup(-558906702), StringTable.Lookup(-558897617), String.Empty.PadLeft(25, "-"c), parts(0), parts(1))
      Next
    End If
    Return result
  End Function

  ''' <summary>
  ''' Stored value only; SetStartDate reads its month count from the settings store on each call,
  ''' not from this field.
  ''' </summary>
  Public Function Months() As Byte
    Return Me.m_bytMonths
  End Function

  Public Sub SetMonths(ByVal value As Byte)
    Me.m_bytMonths = value
  End Sub

#End Region

End Class
