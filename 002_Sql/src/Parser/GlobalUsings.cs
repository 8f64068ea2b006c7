global using Sydadex.Sql;
