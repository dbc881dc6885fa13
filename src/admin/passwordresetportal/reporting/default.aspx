<!DOCTYPE html>
<html>
<head>
    <title>Password Reset Portal Reporting</title>
    <link rel="stylesheet" type="text/css" href="/App_Themes/stylesheet-8000.css" />
</head>
<body>
    <div class="title">Password Reset Portal Reporting</div>
    <div class="line"></div>
    <ul>
        <li><a class="stLink2" href="trendreport.aspx?ReportType=EnrolledUsersTrend">Show trend of Enrolled Users</a></li>
        <li><a class="stLink2" href="trendreport.aspx?ReportType=UnlocksPortal">Show trend of Account Unlocks via the Portal</a></li>
        <li><a class="stLink2" href="trendreport.aspx?ReportType=UnlocksAdmin">Show trend of Account Unlocks by an Admin</a></li>
        <li><a class="stLink2" href="trendreport.aspx?ReportType=ResetsPortal">Show trend of Account Resets via the Portal</a></li>
        <li><a class="stLink2" href="trendreport.aspx?ReportType=ResetsAdmin">Show trend of Account Resets by an Admin</a></li>
    </ul>
</body>
</html>
