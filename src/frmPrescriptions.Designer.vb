Partial Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents txtSpread As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ctms의뢰기관메뉴 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 위탁검사의뢰기관 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 방사선판독의뢰기관 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 마취전문의 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 위탁진료의뢰기관 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 공동시설의뢰기관 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 개방병원의뢰기관 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 의뢰기관선택취소 As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ctms처방메뉴 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 처방줄지우기 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방모두지우기 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방주요증상지정 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방참고사항입력 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방의뢰일자변경 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방타상병진료 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방타상병진료취소 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방방사선판독입력 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 처방의약품정보조회 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방반복방법선택 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방sep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 처방코드처방내역 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방코드과거내역 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방sep3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 처방면허번호변경 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방sep4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 처방퇴원약설정 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방퇴원약설정취소 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방sep5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 처방응급실입력 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방응급실입력취소 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctmsPRN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PRN일자삭제 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PRN삭제 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctms버발오더 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 버발오더확인 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 버발전체선택 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 버발전체취소 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PRN처방으로전송 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방sep6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 처방경혈선택추가 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방가루약설정제외 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방가루약설정제외취소 As System.Windows.Forms.ToolStripMenuItem
End Class
