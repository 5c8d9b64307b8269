echo OATS.NET update applied> update.log
