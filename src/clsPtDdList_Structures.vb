''' <summary>
''' Being a Structure, assigning a JdIbRecord copies its fields, but the arrays, the List and
''' ldrgIndex are references, so a copy and its original share the same array and list contents.
''' </summary>
Public Structure JdIbRecord
    Dim auto As Integer 'ich -indate --> 입원테이블에는 개별입력시입력되는 날짜가 있지만 외래는 처방내리는 시점에서 입력된다.
    Dim Saup As String '사업장번호
    Dim Ymd As String '지시입력일자
    Dim Weibgu As String '외래/입원
    Dim Chart As String '등록번호
    Dim Suname As String '성명
    Dim Jinchal As String '진찰
    Dim JinchalMyung As String '진찰명
    Dim Yuhyung As String '유형
    Dim Sex As String '성별
    Dim Nai As String '나이
    Dim Gaewol As String '병동 AND 개월
    Dim Ibymd As String '입원일자
    Dim ibTime As String '입력시간
    Dim Teymd As String '퇴원일자
    Dim BsCode As String '진료과
    Dim Boryu As String '보류
    Dim Pickup As String '담당
    Dim Acting As String '적용
    Dim itEtc21 As String '목록 설명란
    Dim TaOrder As String
    Dim ADL As String 'ADL는
    Dim LtcGrade As String '장기요양등급
    Dim Gongsang As String '공상유부
    Dim Jongbl As String '요양종별
    Dim ConGubun As String '상담실시구분 외래/입원
    Dim Consult As String '상담내용
    Dim Status As String '접수상태  -1-처방1 , 2-처방2 , 3-처방2 , 4-처방4 , 8-처방8 ndr-처방9, 9-완료 , A-실시
    Dim chEtc2 As String
    Dim chEtc4 As String
    Dim chEtc9 As String
    Dim PUUser As String
    Dim PUDate As String
    Dim Jabo As String
    Dim Kwase As String
    Dim Check As String
    Dim BirthDay As String

    Dim Qualify As String
    Dim JrAuto As Integer
    Dim JrAddOrder As String
    Dim JrEtc21 As String

    Dim JrEtc22 As String

    Dim JrEtc22ArrY() As String
    Dim JrEtc22ArrH() As String


    Dim itGubun As String
    Dim itAuto As Integer

    Dim itJumin As String
    Dim itFymd As String
    Dim itEtc7 As String
    Dim itEtc8 As String

    Dim ichAuto As Integer

    Dim JsdChk As String '재계산여부
    Dim jsdYmd As String '시행일
    Dim jsdTime As String

    Dim psValue As String '평서문

    Dim pState1 As String '평서문병사보고여부
    Dim pState2 As String '평서문종결여부
    Dim pState3 As String '평서문완료여부
    Dim pState4 As String '평서문주치의확인여부
    Dim pState5 As String
    Dim pState6 As String
    Dim pState7 As String
    Dim pState8 As String
    Dim pState9 As String
    Dim pState10 As String

    Dim ToJinchal As String
    Dim FromYuhyung As String
    Dim FromJinchal As String

    Dim conAuto As Integer
    Dim Time As String '입력시간

    Dim ykAuto As Integer

    Dim gubun As String '약속 GUBUN
    Dim Sayu As String '약속 사유
    Dim SayuCode As String '약속 사유CODE
    Dim GumsaComplete As String '약속 완료
    Dim Chojae As String '약속 초재
    Dim Chojae1 As String
    Dim Yewe As String
    Dim GumJin As String
    Dim ER As String
    Dim Bohun As String
    Dim Username As String

    Dim jdTime As String
    Dim jdRequest As String
    Dim jdConsult As String

    Public ldrgIndex() As Object 'ldrg Type Insert Array

    Public ListBunryu As List(Of String)
    Public Row As Integer '디비없는 그리드 전용
    Public IsLoaded As Boolean '디비읽은 유무 체크

    Dim jdEtc23 As String

    Dim eiAuto As Integer ' 입원때 최초등록일자
    Dim jdEtc15 As String
    Dim jdEtc16 As String

    Public ddnonftf As String
    Public Kwamok As String

    ''' <summary>
    ''' This is a string comparison, not a numeric one. "9" counts as at least "80" because "9"
    ''' sorts after "8", while "100" does not. A Nothing Kwamok compares as an empty string and
    ''' gives False.
    ''' </summary>
    Public ReadOnly Property Hanbang As Boolean '한방여부
        Get
            Return Kwamok >= "80"
        End Get
    End Property

    Public ddTextReset As Boolean '-->처방상세가 변경되면 처방작성ON/OFF 관계없이 처방텍스트를 변경
End Structure


''' <summary>
''' The constructor sets all three fields. The default structure value leaves all three as Nothing.
''' </summary>
Public Structure OdrStruct
    Public Saup As String
    Public Chart As String
    Public Gubun As String

    Public Sub New(saup As String, chart As String, gubun As String)
        Me.Saup = saup
        Me.Chart = chart
        Me.Gubun = gubun
    End Sub
End Structure

'차트내 주요기능과 연관되지 않은 설정정보들이다. 포함된 설정정보는 Public변수로 Setting할 수 있으나, 아직 Setup화면에서 만드지않았다.
Public Class PublicMainSettings

    ''' <summary>
    ''' Each read passes the stored value through GetSearchDays, so the value read back may differ
    ''' from the one last set.
    ''' </summary>
    Public Property SearchDays As Integer
        Get
            Return GetSearchDays(_searchDays)
        End Get
        Set
            _searchDays = Value
        End Set
    End Property

    Public Property ViewOnTheDayAddPres As Boolean '금일추가환자 조회
    Private _searchDays As Integer
End Class
