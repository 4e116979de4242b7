#!/bin/sh
# STAND-IN for the installer's media install2.bat: creates the POSitron master database EasyPOS
# from its script, replacing all data.
exec sqlcmd -S 'localhost\SQLEXPRESS' -d EasyPOS -i "$(dirname "$0")/EasyPOS.sql"
