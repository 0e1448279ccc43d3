-- The company's report schedules, for the Report Scheduler grid.
select Schedule_Id, Report_Name, Frequency, Schedule_Time, Email_Id
from ELMEVEX_Report_Schedular where Company_Id = @CompanyId order by Schedule_Id
