-- 用户数据表 sjjh_jhuser：UserClass.Load_userdata 读这十五列，WriteData 按 jh_name 更新一列。
-- 在 Access 文件里执行后，把设置 jh_dbconn 指向这个文件。每列都要有值（不能为 NULL）。
CREATE TABLE sjjh_jhuser (
    jh_name    VARCHAR(50) NOT NULL PRIMARY KEY,
    jh_pass    VARCHAR(50) NOT NULL,
    jh_pass2   VARCHAR(50) NOT NULL,
    jh_zt      VARCHAR(50) NOT NULL,
    jh_sex     VARCHAR(10) NOT NULL,
    jh_room    VARCHAR(50) NOT NULL,
    jh_mp      VARCHAR(50) NOT NULL,
    jh_script  MEMO NOT NULL,
    cookies    MEMO NOT NULL,
    jh_mdtx    VARCHAR(255) NOT NULL,
    jh_bb      MEMO NOT NULL,
    jh_cw      MEMO NOT NULL,
    savevalue  MEMO NOT NULL,
    jh_dl      MEMO NOT NULL,
    jh_use     INTEGER NOT NULL
);
