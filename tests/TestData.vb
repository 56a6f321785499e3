Imports System.Configuration
Imports Npgsql

''' <summary>
''' The rows the tests work on, put into the site's database afresh (every other row goes).
''' Today's bills: B001 (John Smith, VVIP, OP, emergency, high priority; W001 chest X-ray accepted,
''' W002 CT head) and B002 (Mary Jones, IP; W003 chest X-ray, and a lab test that is no radiology
''' procedure). B003 is another outlet's; B004 was billed at 23:30 ten days ago.
''' </summary>
Public Module TestData

    Public Sub Execute(ByVal sql As String)
        Using conn As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Radiology").ConnectionString)
            conn.Open()
            Using cmd As New NpgsqlCommand(sql, conn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Sub Reset()
        Execute("TRUNCATE users, rad_setting, app_setting, procedure_category, procedure_group, user_procedure_group, procedure, patient, bill, bill_detail, result_verified, result_lock;
            INSERT INTO users VALUES ('U1', 'Asha Nair'), ('U2', 'Ben Thomas');
            INSERT INTO rad_setting VALUES ('H1', 'RAD1', 7, 'N', 'N');
            INSERT INTO procedure_category VALUES ('C1', 'X-Ray', 'R'), ('C2', 'CT', 'R'), ('L1', 'Biochemistry', 'L');
            INSERT INTO procedure_group VALUES ('G1', 'X-RAY GROUP', 'RAD'), ('G2', 'CT GROUP', 'RAD'), ('G3', 'LAB GROUP', 'LAB');
            INSERT INTO user_procedure_group VALUES ('U1', 'G1'), ('U1', 'G2'), ('U1', 'G3'), ('U2', 'G1');
            INSERT INTO procedure VALUES ('P1', 'Chest X-Ray', 'G1', 'C1'), ('P2', 'CT Head', 'G2', 'C2'), ('P3', 'Blood Sugar', 'G1', 'L1');
            INSERT INTO patient VALUES ('PT1', 'John Smith', 'VV', 'Y'), ('PT2', 'Mary Jones', 'GN', 'N');
            INSERT INTO bill (bmc_slno, bm_no, pt_no, outlet_code, bmd_date, bmc_ipopind, bmc_er, bmc_priority, bmn_netamt) VALUES
                (1, 'B001', 'PT1', 'RAD1', current_date + time '08:00', 'OP', 'Y', 'H', 500),
                (2, 'B002', 'PT2', 'RAD1', current_date + time '09:00', 'IP', 'N', 'N', 300),
                (3, 'B003', 'PT2', 'RAD2', current_date + time '09:00', 'OP', 'N', 'N', 100),
                (4, 'B004', 'PT2', 'RAD1', current_date - 10 + time '23:30', 'OP', 'N', 'N', 100);
            INSERT INTO bill_detail (bmc_slno, bmc_cnt, pd_code, bdc_radorderno, accepted, prodesc) VALUES
                (1, 1, 'P1', 'W001', 'Y', 'Left side'), (1, 2, 'P2', 'W002', 'N', NULL), (2, 1, 'P1', 'W003', 'N', NULL),
                (2, 2, 'P3', 'L001', 'Y', NULL), (3, 1, 'P1', 'W004', 'Y', NULL), (4, 1, 'P1', 'W005', 'Y', NULL);")
    End Sub

End Module
