' Defines computed operations as SQL text templates in Pattern attributes, where {0} and {1} stand
' for the operands, each with a Description label.
Imports Sydadex.Sql

Public Enum OperationsWithCustomName

    ''' <summary>
    ''' With {0}=120 and {1}=100 the text becomes divide(120-100,100), giving 0.2 if divide returns
    ''' the quotient.
    ''' </summary>
    <Pattern("divide({0}-{1},{1})"), Description(GetType(Language.Literals), "VarDotParameterVsParameter")>
    Variation

    <Pattern("divide({0},{1})"), Description("{0}/{1}")>
    Divide
    ''' <summary>
    ''' Operands are swapped here: {0}=200 and {1}=150 give 1-divide(150,200), which is 0.25 if
    ''' divide returns the quotient.
    ''' </summary>
    <Pattern("1-divide({1},{0})"), Description(GetType(Language.Literals), "Margin")>
    Margin

    <Pattern("year({0})"), Description(GetType(Language.Literals), "YearOfParameter")>
    Year
    <Pattern("month({0})"), Description(GetType(Language.Literals), "MonthOfParameter")>
    Month

    <Pattern("count(DISTINCT {0})"), Description(GetType(Language.Literals), "NumberOfParameter")>
    CountDistinct
    <Pattern("count({0})"), Description(GetType(Language.Literals), "ParameterCount")>
    [Count]


    ''' <summary>
    ''' Multiplying by 1.0 keeps the rank-to-row-count ratio from integer division; with 4 rows,
    ''' rank 1 gives 0.25. All four ranking members share the label Ranking.
    ''' </summary>
    <Pattern("Rank() OVER (ORDER BY {0} DESC)*1.0/count(*) OVER ()"), Description("Ranking")>
    RankingPercentageDesc
    <Pattern("Rank() OVER (ORDER BY {0})*1.0/count(*) OVER ()"), Description("Ranking")>
    RankingPercentage
    <Pattern("Rank() OVER (ORDER BY {0} DESC)"), Description("Ranking")>
    RankingDesc
    <Pattern("Rank() OVER (ORDER BY {0})"), Description("Ranking")>
    Ranking


    <Pattern("sum({0}) OVER (ORDER BY {1} DESC)*1.0/sum({0}) OVER ()"), Description(GetType(Language.Literals), "ParameterAccumulated")>
    AcumulatedSumPercentageDesc
    ''' <summary>
    ''' Running total of {0} ordered by {1}, over the grand total: values 10, 30, 60 give 0.1, 0.4,
    ''' 1.0. Rows tied on {1} share one total under the default RANGE frame.
    ''' </summary>
    <Pattern("sum({0}) OVER (ORDER BY {1})*1.0/sum({0}) OVER ()"), Description(GetType(Language.Literals), "ParameterAccumulated")>
    AcumulatedSumPercentage

    <Pattern("sum({0}) OVER (ORDER BY {1} DESC)"), Description(GetType(Language.Literals), "ParameterAccumulated")>
    AcumulatedSumDesc
    <Pattern("sum({0}) OVER (ORDER BY {1})"), Description(GetType(Language.Literals), "ParameterAccumulated")>
    AcumulatedSum


End Enum
