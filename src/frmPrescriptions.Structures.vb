' Declares the value types that the frmPrescriptions user control uses to hold grid positions and
' prescription or order rows, plus an enum for selection kinds; each structure only stores fields
' and has no behaviour.
Imports FarPoint.Win.Spread
Imports cspCalculateStructure.clsCalculateStructure

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Holds a cell's row and column, plus a second column index for a time value. As a Structure
    ''' it is copied by value, so changing a copy leaves the original unchanged.
    ''' </summary>
    Public Structure ActingRowCol
        ''' <summary>
        ''' Dim fields in a Structure are Public by default, so callers set them directly.
        ''' </summary>
        Dim row As Integer
        Dim col As Integer
        Dim col_time As Integer
        Dim check As Integer
        Dim time As String
    End Structure

    Public Structure jyrData
        Dim jyAuto As Integer
        Dim jyCode As String
        Dim jyName As String
        Dim jyIlto As Double
        Dim jyHaesu As Double
        Dim jyYongbup As String
        Dim jyoilto As Double
        Dim jyoHaesu As Double
        Dim jyoYongbup As String
        Dim Gu As String
        Dim WeCode As String
        Dim jyOrderday As String
        Dim Churi As Integer
    End Structure

    ''' <summary>
    ''' Private, so only code inside frmPrescriptions can use it. It keeps dose and count fields as
    ''' String, while odrRecord stores them as numbers.
    ''' </summary>
    Private Structure RollJy
        Dim hCode As String
        Dim Code As String '처방코드
        Dim Myung As String '처방명
        Dim Yewe As String '수가코드
        Dim Ilto As String '일투
        Dim Haesu As String '회수
        Dim Chongto As String '총투
        Dim Yongbup As String '용법/주사액
        Dim skMyung As String
        Dim Ymd As String
    End Structure

    ''' <summary>
    ''' Each member has an explicit value, so casting 체크, 시간 and 미투약사유 to Integer gives 0, 1 and 2.
    ''' </summary>
    Public Enum SelectGubun
        체크 = 0
        시간 = 1
        미투약사유 = 2
    End Enum

    Private Structure odrRecord
        Dim orGubun As String
        Dim Auto As Integer
        Dim Ymd As String
        Dim Eymd As String
        Dim Code As String
        Dim MYung As String
        Dim Ilto As Double
        Dim Haesu As Integer
        Dim Chongto As Integer
        Dim Yongbup As String
        Dim Chamgo As String
        Dim hCode As String
        Dim mCode As String
        Dim Username As String
        Dim Indate As String
    End Structure
End Class
