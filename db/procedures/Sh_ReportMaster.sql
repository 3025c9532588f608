-- The report names, then each report's codes and ids under its name.
select distinct ReportName from tblReportMst order by ReportName;
select ReportName, ReportCode, ReportId from tblReportMst order by ReportName, ReportCode;
