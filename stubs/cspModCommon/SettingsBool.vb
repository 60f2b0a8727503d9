' Stand-in for the maker's cspModCommon.SettingsBool: named on/off settings of the baselist table (group Settings; "1", "Y" or "True" is on, no row is off).
Namespace cspModCommon
    Public Class SettingsBool
        Public Shared ReadOnly Property AI_NoAutoPopup_상병추천 As Boolean
            Get
                Return IsOn(NameOf(AI_NoAutoPopup_상병추천))
            End Get
        End Property
        Public Shared ReadOnly Property 병동_액팅에서퇴원약보이기 As Boolean
            Get
                Return IsOn(NameOf(병동_액팅에서퇴원약보이기))
            End Get
        End Property
        Public Shared ReadOnly Property 신병동_전체내역월말조회 As Boolean
            Get
                Return IsOn(NameOf(신병동_전체내역월말조회))
            End Get
        End Property
        Public Shared ReadOnly Property 신병동_픽업리스트기간조회 As Boolean
            Get
                Return IsOn(NameOf(신병동_픽업리스트기간조회))
            End Get
        End Property
        Public Shared ReadOnly Property 전체진료실_묶음탭검색영문기본 As Boolean
            Get
                Return IsOn(NameOf(전체진료실_묶음탭검색영문기본))
            End Get
        End Property
        Public Shared ReadOnly Property 전체진료실_입원정렬위치고정 As Boolean
            Get
                Return IsOn(NameOf(전체진료실_입원정렬위치고정))
            End Get
        End Property
        Public Shared ReadOnly Property 전체진료실_환자리스트_해당진료실색상표시 As Boolean
            Get
                Return IsOn(NameOf(전체진료실_환자리스트_해당진료실색상표시))
            End Get
        End Property
        Public Shared ReadOnly Property 진료실_ShowAvailablePRN As Boolean
            Get
                Return IsOn(NameOf(진료실_ShowAvailablePRN))
            End Get
        End Property
        Public Shared ReadOnly Property 진료실_경과기록_설정폰트적용체크박스보이기 As Boolean
            Get
                Return IsOn(NameOf(진료실_경과기록_설정폰트적용체크박스보이기))
            End Get
        End Property
        Public Shared ReadOnly Property 진료실_경과기록과거력해당진료실만보이기 As Boolean
            Get
                Return IsOn(NameOf(진료실_경과기록과거력해당진료실만보이기))
            End Get
        End Property
        Public Shared ReadOnly Property 진료실_약수가영문명칭자동변경해제 As Boolean
            Get
                Return IsOn(NameOf(진료실_약수가영문명칭자동변경해제))
            End Get
        End Property
        Public Shared ReadOnly Property 진료실_진료대기리스트전체환자보기 As Boolean
            Get
                Return IsOn(NameOf(진료실_진료대기리스트전체환자보기))
            End Get
        End Property
        Public Shared ReadOnly Property 진료실_처방내역에서상병입력불가 As Boolean
            Get
                Return IsOn(NameOf(진료실_처방내역에서상병입력불가))
            End Get
        End Property
        Private Shared Function IsOn(name As String) As Boolean
            Return {"1", "Y", "TRUE"}.Contains(SettingsText.Read(name).ToUpperInvariant())
        End Function
    End Class
End Namespace
