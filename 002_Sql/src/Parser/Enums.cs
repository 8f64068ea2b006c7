// Enumerations of the statement tree.
internal enum ColumnKind { Normal, Plain, Key, Calculated }
internal enum SqlOptions { None, Normal, Filtrado }

internal enum OffsetKind { None, All, Count, Rows, Unbounded }
internal enum PeriodKind { TD, YTD, QTD, MTD }
/// <summary>Logical operators between relations.</summary>
internal enum LogicalOperatorKind { And, AndNot }
/// <summary>Comparison operators of a relation.</summary>
internal enum ComparisonOperatorKind { Equal, NotEqual, GreaterOrEqual, Like }
