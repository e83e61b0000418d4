-- The table of reference items that GLRef lists, adds, edits and cancels.
CREATE TABLE IF NOT EXISTS glref (
  brancode INT,
  refcode INT NOT NULL PRIMARY KEY,
  refdesc VARCHAR(50),
  inactive INT,
  inactuser VARCHAR(20),
  inactdttm VARCHAR(30),
  iscancel INT,
  cancuser VARCHAR(20),
  cancdttm VARCHAR(30),
  entruser VARCHAR(20),
  entrdttm VARCHAR(30),
  updtuser VARCHAR(20),
  updtdttm VARCHAR(30)
);
