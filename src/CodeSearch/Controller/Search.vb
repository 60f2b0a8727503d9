' Search kinds with explicit values 1 through 4, so each member maps to a fixed integer rather
' than the default count from 0.
Namespace CodeSearch.Controller
    Friend Enum Search
        코드 = 1
        명칭 = 2
        약수가코드 = 3
        약수가명칭 = 4
    End Enum
End Namespace
