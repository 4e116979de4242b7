#!/bin/sh
# STAND-IN for the installer's media install.bat, the Microsoft SQL Server Express setup. The
# instance itself is the SQL Server stand-in (stubs/SqlExpress), run as the installed service;
# this creates the EasyPOS database with its schema when the instance has none, and keeps one
# that is there.
media=$(dirname "$0")
sqlcmd -S 'localhost\SQLEXPRESS' -d EasyPOS -Q "SELECT * FROM settings" >/dev/null 2>&1 && exit 0
exec sqlcmd -S 'localhost\SQLEXPRESS' -d EasyPOS -i "$media/EasyPOS.sql"
