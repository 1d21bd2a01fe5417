Marker of the precompiled page: ASP.NET serves ASP.emr_docinvestigationfav_aspx from bin/App.dll here.
