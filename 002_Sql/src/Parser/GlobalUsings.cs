global using Sydadex.Sql;
// The parser's kinds of block join, apart from the catalogue's public Sydadex.Sql.JoinType.
global using JoinType = Sydadex.Sql.Parsing.JoinType;
