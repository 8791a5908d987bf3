' Declares an empty public class with no fields, methods or state.
Imports MySql.Data.MySqlClient

Public Class support_only

End Class
