#!/bin/sh
# STAND-IN for the installer's media install.bat, the Microsoft SQL Server Express setup. The
# instance itself is the SQL Server stand-in (stubs/SqlExpress), run as the installed service, so
# there is nothing more to set up; like the real setup, this creates no POSitron database.
exit 0
