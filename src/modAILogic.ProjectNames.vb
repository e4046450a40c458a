' Builds randomly chosen venue names for a company by combining its name, read from
' CompanyList.Item(iCompany).GetCompanyName, with a fixed phrase. Each function draws one integer
' from Rnd() and maps it through an If/ElseIf chain to a phrase. The theme park and water park
' functions always append a suffix; the shopping function puts the company name either before or
' after its phrase. Option Strict Off lets the Double from Int be stored in a Short, and lets
' these functions, which declare no return type, return an Object that holds the String.
Option Strict Off
Option Explicit On
Partial Module modAILogic
	
    ''' <summary>
    ''' iCompany is passed straight to CompanyList.Item as the key, so any range check is left to
    ''' that collection.
    ''' </summary>
    Private Function SelectNextPark(ByVal iCompany As Short)
        Dim iRandomNum As Short
        Dim Name1 As String
        ' Rnd() stays below 1, so the draw is always 1 to 20 and one branch always replaces this
        ' empty default.
        Name1 = ""
        ' For example, Rnd() = 0.97 gives 19.4, Int makes it 19, and adding 1 gives 20, which
        ' selects " Thrill Universe"; Rnd() = 0 gives 1.
        iRandomNum = Int(Rnd() * 20) + 1
        If iRandomNum = 1 Then
            Name1 = " Park"
        ElseIf iRandomNum = 2 Then
            Name1 = " Kingdom"
        ElseIf iRandomNum = 3 Then
            Name1 = " Studios"
        ElseIf iRandomNum = 4 Then
            Name1 = " Adventure"
        ElseIf iRandomNum = 5 Then
            ' Unlike the other suffixes, this one has no leading space, so it is joined to the
            ' company name as one word.
            Name1 = "Land"
        ElseIf iRandomNum = 6 Then
            Name1 = " Theme Park"
        ElseIf iRandomNum = 7 Then
            Name1 = " Island"
        ElseIf iRandomNum = 8 Then
            Name1 = " Fun Park"
        ElseIf iRandomNum = 9 Then
            Name1 = " Gardens"
        ElseIf iRandomNum = 10 Then
            Name1 = " Amusement Park"
        ElseIf iRandomNum = 11 Then
            Name1 = " World"
        ElseIf iRandomNum = 12 Then
            Name1 = " Fun City"
        ElseIf iRandomNum = 13 Then
            Name1 = " Cove"
        ElseIf iRandomNum = 14 Then
            Name1 = " Playland"
        ElseIf iRandomNum = 15 Then
            Name1 = " Pointe"
        ElseIf iRandomNum = 16 Then
            Name1 = " Landings"
        ElseIf iRandomNum = 17 Then
            Name1 = " Wonderland"
        ElseIf iRandomNum = 18 Then
            Name1 = " Crossings"
        ElseIf iRandomNum = 19 Then
            Name1 = " Midway"
        ElseIf iRandomNum = 20 Then
            Name1 = " Thrill Universe"
        End If

        ' The company name is looked up only after the draw and is followed directly by the
        ' suffix, whose leading space (where present) separates the two words.
        SelectNextPark = CompanyList.Item(iCompany).GetCompanyName & Name1
    End Function
	
    Private Function SelectNextWaterPark(ByVal iCompany As Short)
        Dim iRandomNum As Short
        Dim Name1 As String
        Name1 = ""
        ' Uses the same 1 to 20 draw as SelectNextPark, but maps it to water-themed suffixes.
        iRandomNum = Int(Rnd() * 20) + 1
        If iRandomNum = 1 Then
            Name1 = " Water Park"
        ElseIf iRandomNum = 2 Then
            Name1 = " Splash Palace"
        ElseIf iRandomNum = 3 Then
            Name1 = " Beach"
        ElseIf iRandomNum = 4 Then
            Name1 = " Lagoon"
        ElseIf iRandomNum = 5 Then
            Name1 = " AquaLand"
        ElseIf iRandomNum = 6 Then
            Name1 = " Water World"
        ElseIf iRandomNum = 7 Then
            Name1 = " Water Country"
        ElseIf iRandomNum = 8 Then
            Name1 = " Lakeshore"
        ElseIf iRandomNum = 9 Then
            Name1 = " Splash Zone"
        ElseIf iRandomNum = 10 Then
            Name1 = " Shipwreck Island"
        ElseIf iRandomNum = 11 Then
            Name1 = " Roaring Rapids"
        ElseIf iRandomNum = 12 Then
            Name1 = " Harbor"
        ElseIf iRandomNum = 13 Then
            Name1 = " Stormy Bay"
        ElseIf iRandomNum = 14 Then
            Name1 = " Water Adventure"
        ElseIf iRandomNum = 15 Then
            Name1 = " Splash City"
        ElseIf iRandomNum = 16 Then
            Name1 = " Soak Central"
        ElseIf iRandomNum = 17 Then
            Name1 = " Bayou"
        ElseIf iRandomNum = 18 Then
            Name1 = " Gulf"
        ElseIf iRandomNum = 19 Then
            Name1 = " Paradise Coast"
        ElseIf iRandomNum = 20 Then
            Name1 = " Surf Adventure"
        End If

        SelectNextWaterPark = CompanyList.Item(iCompany).GetCompanyName & Name1
    End Function
	
    Private Function SelectNextShopping(ByVal iCompany As Short)
        Dim iRandomNum As Short
        Dim Name1 As String
        Name1 = ""
        ' Draws 1 to 10 instead of 1 to 20; for example, Rnd() = 0.35 gives 3.5, then 3, then 4,
        ' which selects the "The Mall at " prefix.
        iRandomNum = Int(Rnd() * 10) + 1
        If iRandomNum = 1 Then
            Name1 = "Downtown " & CompanyList.Item(iCompany).GetCompanyName()
        ElseIf iRandomNum = 2 Then
            Name1 = CompanyList.Item(iCompany).GetCompanyName() & " District"
        ElseIf iRandomNum = 3 Then
            Name1 = CompanyList.Item(iCompany).GetCompanyName() & " City"
        ElseIf iRandomNum = 4 Then
            Name1 = "The Mall at " & CompanyList.Item(iCompany).GetCompanyName()
        ElseIf iRandomNum = 5 Then
            Name1 = CompanyList.Item(iCompany).GetCompanyName() & " River Walk"
        ElseIf iRandomNum = 6 Then
            Name1 = CompanyList.Item(iCompany).GetCompanyName() & " Plaza"
        ElseIf iRandomNum = 7 Then
            Name1 = CompanyList.Item(iCompany).GetCompanyName() & " City Walk"
        ElseIf iRandomNum = 8 Then
            Name1 = CompanyList.Item(iCompany).GetCompanyName() & " Marketplace"
        ElseIf iRandomNum = 9 Then
            Name1 = CompanyList.Item(iCompany).GetCompanyName() & " Center"
        ElseIf iRandomNum = 10 Then
            Name1 = "The Gardens at " & CompanyList.Item(iCompany).GetCompanyName()
        End If

        ' Unlike the two park functions, each branch already contains the company name, so the
        ' result is returned without any further joining.
        SelectNextShopping = Name1
    End Function
	
End Module
