Marker file of the precompiled site: the page's class is ASP.loanapplicationrequest_aspx in bin/App.dll.
