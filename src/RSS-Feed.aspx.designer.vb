Option Strict On
Option Explicit On

Partial Public Class RSS_Feed
End Class
