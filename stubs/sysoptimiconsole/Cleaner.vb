' Stand-in for the product's console cleaner, which the companion's Red Brain starts from its folder
' when a browser closes: it removes the browsers' caches and histories through the Functiod
' library's removal members, then exits.
Module Cleaner
    Sub Main()
        removal.InternetFiles()
        removal.IECookies()
        removal.ContentIE5()
        removal.IEFeedsCache()
        removal.IEDtBse()
        removal.ChromeCache()
        removal.Chromeothers()
        removal.FirefoxCache()
        removal.FirefoxJmpLst()
        removal.FirefoxMiscil()
        removal.Opera.OperaCache()
        removal.Opera.OperaSessions()
        removal.Opera.OperaTypedHstry()
        removal.Opera.OperaOthers()
        removal.SafariCache()
        removal.safarihistory()
        removal.SafariOthers()
        removal.SafariCookies()
    End Sub
End Module
