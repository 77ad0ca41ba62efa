-- uspIsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula: a stored procedure that the SQL Server stand-in
-- (stubs/SqlServer) runs from this file.
-- Whether a breastfeeding woman's infant gets more formula than a partially breastfed infant may (055
-- ParticipantManager.IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula, which 009 CheckProcess asks before
-- issuing her benefits and reads as a Boolean): 1 when an infant member (WICSTATUS 'I') of certification
-- @pCertificationId (an infant of its postpartum period, POSTPARTUMINFANT, or whose mother, CHILD MOTHERSTATEWICID, is
-- the certification's woman) has, on its latest food prescription up to today,
-- more infant formula (items of base food category 'A') than the largest maximum (MaxQty) of the active formula limits
-- of a partially breastfed infant (BaseFoodCategoryLimits: WIC status 'I', breastfeeding amount '2', not multiples)
-- of an age category (AGECATEGORY, in months) that holds the infant's age; else 0 (also where no such limit is kept).
-- Parameters: @pCertificationId decimal
SET NOCOUNT ON;
SELECT CASE WHEN EXISTS (
    SELECT 1
    FROM CERTCONTACT c
    JOIN MEMBER i ON i.WICSTATUS = 'I'
    WHERE c.CERTIFICATIONID = @pCertificationId
      AND (i.STATEWICID IN (SELECT pi.STATEWICID FROM POSTPARTUMINFANT pi WHERE pi.POSTPARTUMID = c.POSTPARTUMID)
           OR i.STATEWICID IN (SELECT ch.STATEWICID FROM CHILD ch WHERE ch.MOTHERSTATEWICID = c.STATEWICID))
      AND (SELECT SUM(fi.ITEMQUANTITY)
           FROM FOODPRESCRIPTIONITEM fi JOIN FOODITEM f ON f.FOODITEMID = fi.FOODITEMID AND f.BASEFOODCATEGORYID = 'A'
           WHERE fi.STATEWICID = i.STATEWICID
             AND fi.PRESCRIPTIONDATE = (SELECT MAX(p.PRESCRIPTIONDATE) FROM FOODPRESCRIPTION p
                                        WHERE p.STATEWICID = i.STATEWICID AND date(p.PRESCRIPTIONDATE) <= date('now', 'localtime')))
          > (SELECT MAX(bl.MaxQty)
             FROM BaseFoodCategoryLimits bl
             JOIN AGECATEGORY ac ON ac.WICSTATUS = 'I' AND ac.AGECATEGORYID = bl.AGECATEGORYID
             WHERE bl.WICSTATUS = 'I' AND bl.BASEFOODCATEGORYID = 'A' AND bl.BREASTFEEDINGAMOUNT = '2'
               AND bl.Multiples = 'N' AND bl.Active = 'Y'
               AND DATEDIFF(month, i.DATEOFBIRTH, GETDATE()) BETWEEN ac.MINAGE AND ac.MAXAGE))
THEN 1 ELSE 0 END;
