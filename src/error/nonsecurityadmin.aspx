<%@ Page Language="C#" %>
<!DOCTYPE html>
<html>
<head><title>Access Denied</title></head>
<body>
    <p>You must hold the security administrator role for this page.</p>
</body>
</html>
