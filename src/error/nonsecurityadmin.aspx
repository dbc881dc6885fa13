<!DOCTYPE html>
<html>
<head>
    <title>Access Denied</title>
    <link rel="stylesheet" type="text/css" href="/App_Themes/stylesheet-8000.css" />
</head>
<body>
    <div class="title">Access Denied</div>
    <div class="line"></div>
    <p>You are not a Security Administrator with the role needed to view this page.</p>
</body>
</html>
