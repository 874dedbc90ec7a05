Partial Public NotInheritable Class SplashForm
End Class
