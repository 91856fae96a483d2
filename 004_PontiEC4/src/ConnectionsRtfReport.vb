Imports Lorvilor.Utils.RTF

''' <summary>
''' Module members are shared program-wide, so every report reads this one data set.
''' </summary>
Module ConnectionsRtfReport

    ''' <summary>
    ''' These lists and Materials start as Nothing because none uses New, so assign them before
    ''' building the report.
    ''' </summary>
    Public ConnectTopFl As List(Of CConnection)     'top flange connections (includes species not in Eurocode)
    Public ConnectBotFl As List(Of CConnection)     'bottom flange connections (includes species not in Eurocode)
    Public ConnectWeb As List(Of CConnection)       'web connections (includes species not in Eurocode)
    Public Materials As CConnectMaterials

    Private RTF_Utils As New RTFUtils           'This object contains methods and properties for repeating RTF items
    Private RepSettings As New CReportSettings  'This object contains the settings of which groups of RTF items should be repeated

End Module
