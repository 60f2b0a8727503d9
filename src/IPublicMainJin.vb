''' <summary>
''' Reads a symptom by myung and loads a chart by chart, ymd and weibgu, with yuhyung optional and
''' Nothing by default.
''' </summary>
Public Interface IPublicMainJin
    Sub Read_Symptom(myung As String)

    Sub ChartLoad(chart As String, ymd As String, weibgu As String, Optional ByVal yuhyung As String = Nothing)
End Interface
