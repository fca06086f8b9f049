''' <summary>
''' Creates Web archives and converts HTML to MIME-encoded HTML (EML and MHT).
''' 
''' A Web archive is the saved HTML text together with images and Style Sheets embedded as MIME attachments.
''' 
''' The MIME encoded string is often saved to disk with a ".mht" extension. The EML MIME is structured the same and can be saved with the ".eml" extension. 
''' 
''' When dynamically creating multi-part MIME where the HTML contains embedded images, a specialized tool (program) is required
''' to create the MIME. The HTML has references to images that reside within the same MIME.
''' </summary>
<ComClass(ChilKatDotNetMht.ClassId, ChilKatDotNetMht.InterfaceId, ChilKatDotNetMht.EventsId)> _
Public Class ChilKatDotNetMht
	Implements IDisposable
	' ------------------------------------------------------------------
	Public Const ClassId As String = "5E5800E4-366C-4BF8-ACD1-15076907E7B7"
	''' <summary>
	''' These GUIDs, with ClassId above, are what the ComClass attribute publishes to COM, so
	''' changing any of them breaks COM clients that are already registered or bound to the old
	''' identifiers.
	''' </summary>
	Public Const InterfaceId As String = "78600EA4-3C77-41F5-87C5-D496E31524B8"
	''' <summary>
	''' This identifies the COM source interface through which COM clients would receive events. The
	''' class declares no events of its own.
	''' </summary>
	Public Const EventsId As String = "3FFA14F9-5067-478F-8C63-EB9F53ACD19F"
	' ------------------------------------------------------------------
	
	Private WithEvents pBase As Chilkat.Mht 
	
	''' <summary>
	''' Every public member except Dispose and ToString goes through this accessor. Because pBase is
	''' declared WithEvents, assigning through the setter detaches any Handles bindings from the old
	''' object and attaches them to the new one.
	''' </summary>
	Private Property Base() As Chilkat.Mht 
		Get
			Return pBase
		End Get
		Set(ByVal value As Chilkat.Mht)
			pBase = value
		End Set
	End Property
	
	''' <summary>
	''' The constructor builds the single Chilkat.Mht instance that the wrapper owns. Nothing else
	''' assigns Base, so one instance serves the wrapper for its whole lifetime and all settings
	''' accumulate on it.
	''' </summary>
	Public Sub New()
		Base = New Chilkat.Mht()
	End Sub
	
	''' <summary>
	''' Each public property passes values straight to or from Base, with no validation, defaulting
	''' or caching here. A read therefore returns whatever Base currently holds, including changes
	''' made by Base's own methods or by RestoreDefaults.
	''' </summary>
	Public Property WebSitePassword() As String
		Get	
			Return Base.WebSitePassword
		End Get
		Set(ByVal value As String)
			Base.WebSitePassword = value
		End Set
	End Property
	
	Public Property WebSiteLoginDomain() As String
		Get	
			Return Base.WebSiteLoginDomain
		End Get
		Set(ByVal value As String)
			Base.WebSiteLoginDomain = value
		End Set
	End Property
	
	Public Property WebSiteLogin() As String
		Get	
			Return Base.WebSiteLogin
		End Get
		Set(ByVal value As String)
			Base.WebSiteLogin = value
		End Set
	End Property
	
	''' <summary>
	''' Read-only because the value comes from Base and the wrapper offers no way to set it.
	''' </summary>
	Public ReadOnly Property Version() As String
		Get	
			Return Base.Version
		End Get
	End Property
	
	Public Property VerboseLogging() As Boolean
		Get	
			Return Base.VerboseLogging
		End Get
		Set(ByVal value As Boolean)
			Base.VerboseLogging = value
		End Set
	End Property
	
	Public Property UseInline() As Boolean
		Get	
			Return Base.UseInline
		End Get
		Set(ByVal value As Boolean)
			Base.UseInline = value
		End Set
	End Property
	
	Public Property UseIEProxy() As Boolean
		Get	
			Return Base.UseIEProxy
		End Get
		Set(ByVal value As Boolean)
			Base.UseIEProxy = value
		End Set
	End Property
	
	Public Property UseFilename() As Boolean
		Get	
			Return Base.UseFilename
		End Get
		Set(ByVal value As Boolean)
			Base.UseFilename = value
		End Set
	End Property
	
	Public Property UseCids() As Boolean
		Get	
			Return Base.UseCids
		End Get
		Set(ByVal value As Boolean)
			Base.UseCids = value
		End Set
	End Property
	
	Public Property UpdateCache() As Boolean
		Get	
			Return Base.UpdateCache
		End Get
		Set(ByVal value As Boolean)
			Base.UpdateCache = value
		End Set
	End Property
	
	Public Property UnpackUseRelPaths() As Boolean
		Get	
			Return Base.UnpackUseRelPaths
		End Get
		Set(ByVal value As Boolean)
			Base.UnpackUseRelPaths = value
		End Set
	End Property
	
	Public Property UnpackDirect() As Boolean
		Get	
			Return Base.UnpackDirect
		End Get
		Set(ByVal value As Boolean)
			Base.UnpackDirect = value
		End Set
	End Property
	
	''' <summary>
	''' The integer is forwarded unchanged, with no range check here, so Base alone decides how an
	''' unsupported version number is treated.
	''' </summary>
	Public Property SocksVersion() As Integer
		Get	
			Return Base.SocksVersion
		End Get
		Set(ByVal value As Integer)
			Base.SocksVersion = value
		End Set
	End Property
	
	Public Property SocksUsername() As String
		Get	
			Return Base.SocksUsername
		End Get
		Set(ByVal value As String)
			Base.SocksUsername = value
		End Set
	End Property
	
	''' <summary>
	''' Ports are forwarded as given. A negative value or a value above 65535 is not rejected by the
	''' wrapper.
	''' </summary>
	Public Property SocksPort() As Integer
		Get	
			Return Base.SocksPort
		End Get
		Set(ByVal value As Integer)
			Base.SocksPort = value
		End Set
	End Property
	
	Public Property SocksPassword() As String
		Get	
			Return Base.SocksPassword
		End Get
		Set(ByVal value As String)
			Base.SocksPassword = value
		End Set
	End Property
	
	Public Property SocksHostname() As String
		Get	
			Return Base.SocksHostname
		End Get
		Set(ByVal value As String)
			Base.SocksHostname = value
		End Set
	End Property
	
	Public Property RequireSslCertVerify() As Boolean
		Get	
			Return Base.RequireSslCertVerify
		End Get
		Set(ByVal value As Boolean)
			Base.RequireSslCertVerify = value
		End Set
	End Property
	
	''' <summary>
	''' Both timeouts, this one and ConnectTimeout, are passed through without unit conversion, so
	''' callers must supply values in the units Base expects.
	''' </summary>
	Public Property ReadTimeout() As Integer
		Get	
			Return Base.ReadTimeout
		End Get
		Set(ByVal value As Integer)
			Base.ReadTimeout = value
		End Set
	End Property
	
	Public Property ProxyPassword() As String
		Get	
			Return Base.ProxyPassword
		End Get
		Set(ByVal value As String)
			Base.ProxyPassword = value
		End Set
	End Property
	
	Public Property ProxyLogin() As String
		Get	
			Return Base.ProxyLogin
		End Get
		Set(ByVal value As String)
			Base.ProxyLogin = value
		End Set
	End Property
	
	Public Property Proxy() As String
		Get	
			Return Base.Proxy
		End Get
		Set(ByVal value As String)
			Base.Proxy = value
		End Set
	End Property
	
	Public Property PreferMHTScripts() As Boolean
		Get	
			Return Base.PreferMHTScripts
		End Get
		Set(ByVal value As Boolean)
			Base.PreferMHTScripts = value
		End Set
	End Property
	
	Public Property PreferIpv6() As Boolean
		Get	
			Return Base.PreferIpv6
		End Get
		Set(ByVal value As Boolean)
			Base.PreferIpv6 = value
		End Set
	End Property
	
	''' <summary>
	''' This count changes only through Base, for example via AddCacheRoot below. It bounds the
	''' indices that GetCacheRoot can meaningfully read, although the wrapper itself does not check
	''' the index.
	''' </summary>
	Public ReadOnly Property NumCacheRoots() As Integer
		Get	
			Return Base.NumCacheRoots
		End Get
	End Property
	
	Public Property NumCacheLevels() As Integer
		Get	
			Return Base.NumCacheLevels
		End Get
		Set(ByVal value As Integer)
			Base.NumCacheLevels = value
		End Set
	End Property
	
	Public Property NtlmAuth() As Boolean
		Get	
			Return Base.NtlmAuth
		End Get
		Set(ByVal value As Boolean)
			Base.NtlmAuth = value
		End Set
	End Property
	
	Public Property NoScripts() As Boolean
		Get	
			Return Base.NoScripts
		End Get
		Set(ByVal value As Boolean)
			Base.NoScripts = value
		End Set
	End Property
	
	''' <summary>
	''' Unlike the error-text properties below, this status is writable, so a caller can reset it
	''' before a call. Its value otherwise reflects whatever Base recorded for its latest call.
	''' </summary>
	Public Property LastMethodSuccess() As Boolean
		Get	
			Return Base.LastMethodSuccess
		End Get
		Set(ByVal value As Boolean)
			Base.LastMethodSuccess = value
		End Set
	End Property
	
	''' <summary>
	''' The three error properties are read-only views of diagnostics held by Base. A caller must
	''' read them after the call of interest, because later calls on the same object can replace
	''' them.
	''' </summary>
	Public ReadOnly Property LastErrorXml() As String
		Get	
			Return Base.LastErrorXml
		End Get
	End Property
	
	Public ReadOnly Property LastErrorText() As String
		Get	
			Return Base.LastErrorText
		End Get
	End Property
	
	Public ReadOnly Property LastErrorHtml() As String
		Get	
			Return Base.LastErrorHtml
		End Get
	End Property
	
	Public Property IgnoreNoCache() As Boolean
		Get	
			Return Base.IgnoreNoCache
		End Get
		Set(ByVal value As Boolean)
			Base.IgnoreNoCache = value
		End Set
	End Property
	
	Public Property IgnoreMustRevalidate() As Boolean
		Get	
			Return Base.IgnoreMustRevalidate
		End Get
		Set(ByVal value As Boolean)
			Base.IgnoreMustRevalidate = value
		End Set
	End Property
	
	Public Property HeartbeatMs() As Integer
		Get	
			Return Base.HeartbeatMs
		End Get
		Set(ByVal value As Integer)
			Base.HeartbeatMs = value
		End Set
	End Property
	
	Public Property FetchFromCache() As Boolean
		Get	
			Return Base.FetchFromCache
		End Get
		Set(ByVal value As Boolean)
			Base.FetchFromCache = value
		End Set
	End Property
	
	Public Property EmbedLocalOnly() As Boolean
		Get	
			Return Base.EmbedLocalOnly
		End Get
		Set(ByVal value As Boolean)
			Base.EmbedLocalOnly = value
		End Set
	End Property
	
	Public Property EmbedImages() As Boolean
		Get	
			Return Base.EmbedImages
		End Get
		Set(ByVal value As Boolean)
			Base.EmbedImages = value
		End Set
	End Property
	
	Public Property DebugTagCleaning() As Boolean
		Get	
			Return Base.DebugTagCleaning
		End Get
		Set(ByVal value As Boolean)
			Base.DebugTagCleaning = value
		End Set
	End Property
	
	Public Property DebugLogFilePath() As String
		Get	
			Return Base.DebugLogFilePath
		End Get
		Set(ByVal value As String)
			Base.DebugLogFilePath = value
		End Set
	End Property
	
	Public Property DebugHtmlBefore() As String
		Get	
			Return Base.DebugHtmlBefore
		End Get
		Set(ByVal value As String)
			Base.DebugHtmlBefore = value
		End Set
	End Property
	
	Public Property DebugHtmlAfter() As String
		Get	
			Return Base.DebugHtmlAfter
		End Get
		Set(ByVal value As String)
			Base.DebugHtmlAfter = value
		End Set
	End Property
	
	Public Property ConnectTimeout() As Integer
		Get	
			Return Base.ConnectTimeout
		End Get
		Set(ByVal value As Integer)
			Base.ConnectTimeout = value
		End Set
	End Property
	
	Public Property BaseUrl() As String
		Get	
			Return Base.BaseUrl
		End Get
		Set(ByVal value As String)
			Base.BaseUrl = value
		End Set
	End Property
	
	''' <summary>
	''' This is forwarded like any other setting, so setting it from another thread affects whatever
	''' operation Base is currently running on this shared instance.
	''' </summary>
	Public Property AbortCurrent() As Boolean
		Get	
			Return Base.AbortCurrent
		End Get
		Set(ByVal value As Boolean)
			Base.AbortCurrent = value
		End Set
	End Property
	
	Public Property EnableEvents() As Boolean
		Get	
			Return Base.EnableEvents
		End Get
		Set(ByVal value As Boolean)
			Base.EnableEvents = value
		End Set
	End Property
	
	''' <summary>
	''' Cache roots, custom headers, external style sheets and image exclusion patterns all
	''' accumulate inside Base across calls. They persist until they are cleared or removed, or
	''' until RestoreDefaults is called.
	''' </summary>
	Public Sub AddCacheRoot(ByVal dir As String)
		Base.AddCacheRoot(dir)
	End Sub
	
	Public Sub AddCustomHeader(ByVal name As String, ByVal value As String)
		Base.AddCustomHeader(name,value)
	End Sub
	
	Public Sub AddExternalStyleSheet(ByVal url As String)
		Base.AddExternalStyleSheet(url)
	End Sub
	
	''' <summary>
	''' Clears every custom header at once, whereas RemoveCustomHeader drops only the header with
	''' the given name.
	''' </summary>
	Public Sub ClearCustomHeaders()
		Base.ClearCustomHeaders()
	End Sub
	
	Public Sub ExcludeImagesMatching(ByVal pattern As String)
		Base.ExcludeImagesMatching(pattern)
	End Sub
	
	''' <summary>
	''' The Get and Zip methods below hand their arguments to Base and return its Boolean result
	''' unchanged. False carries no detail here, so the cause must be read from LastErrorText or the
	''' related properties.
	''' </summary>
	Public Function GetAndSaveEML(ByVal url_or_htmlFilepath As String, ByVal emlPath As String) As Boolean
		Dim returnValue As Boolean
		
		returnValue = Base.GetAndSaveEML(url_or_htmlFilepath,emlPath)
		
		Return returnValue
	End Function
	
	Public Function GetAndSaveMHT(ByVal url_or_htmlFilepath As String, ByVal mhtPath As String) As Boolean
		Dim returnValue As Boolean
		
		returnValue = Base.GetAndSaveMHT(url_or_htmlFilepath,mhtPath)
		
		Return returnValue
	End Function
	
	''' <summary>
	''' The Zip variants take an entry name as well as the zip file path, and both are forwarded
	''' exactly as given.
	''' </summary>
	Public Function GetAndZipEML(ByVal url_or_htmlFilepath As String, ByVal zipEntryFilename As String, ByVal zipFilename As String) As Boolean
		Dim returnValue As Boolean
		
		returnValue = Base.GetAndZipEML(url_or_htmlFilepath,zipEntryFilename,zipFilename)
		
		Return returnValue
	End Function
	
	Public Function GetAndZipMHT(ByVal url_or_htmlFilepath As String, ByVal zipEntryFilename As String, ByVal zipFilename As String) As Boolean
		Dim returnValue As Boolean
		
		returnValue = Base.GetAndZipMHT(url_or_htmlFilepath,zipEntryFilename,zipFilename)
		
		Return returnValue
	End Function
	
	''' <summary>
	''' The wrapper does no bounds check on the index, so an out-of-range index behaves exactly as
	''' Base handles it.
	''' </summary>
	Public Function GetCacheRoot(ByVal index As Integer) As String
		Dim strResult As String
		strResult = Base.GetCacheRoot(index)
		
		Return strResult
	End Function
	
	''' <summary>
	''' The string-returning conversions below return Base's result as is. Success is therefore
	''' judged from LastMethodSuccess rather than by testing the returned text.
	''' </summary>
	Public Function GetEML(ByVal url_or_htmlFilepath As String) As String
		Dim strResult As String
		strResult = Base.GetEML(url_or_htmlFilepath)
		
		Return strResult
	End Function
	
	Public Function GetMHT(ByVal url_or_htmlFilepath As String) As String
		Dim strResult As String
		strResult = Base.GetMHT(url_or_htmlFilepath)
		
		Return strResult
	End Function
	
	''' <summary>
	''' This method and HtmlToMHT take HTML content, whereas GetEML and GetMHT take a URL or an HTML
	''' file path, so the two pairs are not interchangeable.
	''' </summary>
	Public Function HtmlToEML(ByVal htmlText As String) As String
		Dim strResult As String
		strResult = Base.HtmlToEML(htmlText)
		
		Return strResult
	End Function
	
	''' <summary>
	''' This method and HtmlToMHTFile write to the named file instead of returning the MIME text,
	''' and they report the outcome only as a Boolean.
	''' </summary>
	Public Function HtmlToEMLFile(ByVal html As String, ByVal emlFilename As String) As Boolean
		Dim returnValue As Boolean
		
		returnValue = Base.HtmlToEMLFile(html,emlFilename)
		
		Return returnValue
	End Function
	
	Public Function HtmlToMHT(ByVal htmlText As String) As String
		Dim strResult As String
		strResult = Base.HtmlToMHT(htmlText)
		
		Return strResult
	End Function
	
	Public Function HtmlToMHTFile(ByVal html As String, ByVal mhtFilename As String) As Boolean
		Dim returnValue As Boolean
		
		returnValue = Base.HtmlToMHTFile(html,mhtFilename)
		
		Return returnValue
	End Function
	
	''' <summary>
	''' Reports Base's unlock state, which reflects any earlier call to UnlockComponent on this same
	''' instance.
	''' </summary>
	Public Function IsUnlocked() As Boolean
		Dim returnValue As Boolean
		
		returnValue = Base.IsUnlocked()
		
		Return returnValue
	End Function
	
	Public Sub RemoveCustomHeader(ByVal name As String)
		Base.RemoveCustomHeader(name)
	End Sub
	
	''' <summary>
	''' Resets settings held by Base. Because the wrapper keeps no copy of its own, every property
	''' read afterwards shows the restored values.
	''' </summary>
	Public Sub RestoreDefaults()
		Base.RestoreDefaults()
	End Sub
	
	Public Function SaveLastError(ByVal path As String) As Boolean
		Dim returnValue As Boolean
		
		returnValue = Base.SaveLastError(path)
		
		Return returnValue
	End Function
	
	Public Function UnlockComponent(ByVal unlockCode As String) As Boolean
		Dim returnValue As Boolean
		
		returnValue = Base.UnlockComponent(unlockCode)
		
		Return returnValue
	End Function
	
	''' <summary>
	''' This method and UnpackMHTString take the same target directory, HTML file name and parts
	''' subdirectory. They differ only in whether the MHT comes from a file path or from in-memory
	''' text.
	''' </summary>
	Public Function UnpackMHT(ByVal mhtFilename As String, ByVal unpackDir As String, ByVal htmlFilename As String, ByVal partsSubDir As String) As Boolean
		Dim returnValue As Boolean
		
		returnValue = Base.UnpackMHT(mhtFilename,unpackDir,htmlFilename,partsSubDir)
		
		Return returnValue
	End Function
	
	Public Function UnpackMHTString(ByVal mhtString As String, ByVal unpackDir As String, ByVal htmlFilename As String, ByVal partsSubDir As String) As Boolean
		Dim returnValue As Boolean
		
		returnValue = Base.UnpackMHTString(mhtString,unpackDir,htmlFilename,partsSubDir)
		
		Return returnValue
	End Function

	''' <summary>
	''' The cast is checked at run time and uses pBase directly. pBase is not cleared afterwards, so
	''' the wrapper still points at the disposed object and any later member call reaches it.
	''' </summary>
	Public Sub Dispose() Implements IDisposable.Dispose
		CType(pBase,IDisposable).Dispose()
	End Sub

	
	''' <summary>
	''' Returns the underlying Chilkat.Mht object's own text rather than anything describing the
	''' wrapper itself.
	''' </summary>
	Public Overrides Function ToString() As String
		Return pBase.ToString()
	End Function

	
End Class
